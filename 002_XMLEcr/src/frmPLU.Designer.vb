Partial Public Class frmPLU
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Grid1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Grid1.MainView = Me.GridView1
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridView1.GridControl = Me.Grid1
        Me.Controls.Add(Me.Grid1)
        Me.Name = "frmPLU"
    End Sub
End Class
