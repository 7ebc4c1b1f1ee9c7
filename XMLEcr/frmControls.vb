''' <summary>
''' Hosts a module's control from Helper.ModulesDir. The control is loaded only while the module's
''' saved activation key passes frmModules' check; otherwise the form says the module is not
''' activated.
''' </summary>
Public Class frmControls

    Public Enum LoadControl
        Labeling
    End Enum

    Private ModuleFile As String

    Public Sub New(Control As LoadControl)
        ' This call is required by the designer.
        InitializeComponent()

        Select Case Control
            Case LoadControl.Labeling
                ModuleFile = "Labeling.dll"
        End Select
    End Sub

    Private Sub frmControls_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblNotActive.Text = If(My.Settings.Greek, "Το module " & ModuleFile & " δεν είναι ενεργοποιημένο.", "The module " & ModuleFile & " is not activated.")
        Dim fi As New IO.FileInfo(Helper.ModulesDir & "\" & ModuleFile)
        Dim serialkey As String = frmMain.HDCpuID & fi.Name.GetHashCode()
        Using frm As New frmModules
            If Not frm.IsActiveKey(serialkey, frm.KeyRead(fi.Name)) Then Exit Sub
        End Using
        Try
            Dim tAsm As Reflection.Assembly = Reflection.Assembly.LoadFrom(fi.FullName)
            Dim ctrl As Control = Activator.CreateInstance(tAsm.GetType("Labeling.UserControl1"))
            ctrl.Dock = DockStyle.Fill
            Controls.Add(ctrl)
            lblNotActive.Visible = False
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
