' Lets the user pick a profile from the PROFILE table in a lookup editor and passes the choice
' back to the main window. Load sets captions for the chosen language, binds the rows and
' preselects the one named on the main window's bar. Ok writes the name to the main window and the
' id to PROFILE_ID, while Cancel closes with nothing changed.
Imports DevExpress.XtraEditors

Public Class frmSelectProfile

    Private Sub frmSelectProfile_Load(sender As Object, e As EventArgs) Handles Me.Load

        If My.Settings.Greek Then
            Me.layProfile.Text = "Προφίλ"
            Me.Text = "Επιλογή προφίλ"
            Me.lkProfile.Properties.NullText = "Παρακαλώ επιλέξτε..."
        Else
            Me.layProfile.Text = "Profile"
            Me.Text = "Choose Profile"
            Me.lkProfile.Properties.NullText = "Please choose..."
        End If

        ' This runs after the language branch, so the lookup column header reuses the layout
        ' caption in the chosen language.
        Me.lkProfile.Properties.Columns(1).Caption = Me.layProfile.Text

        Try

            Dim dt As DataTable = GetDataTable(String.Format("SELECT * FROM PROFILE", My.Settings.LoadXml), My.Settings.LoadXml)

            With Me.lkProfile.Properties
                .DataSource = dt
                .ValueMember = "PROFILE_ID"
                .DisplayMember = "ProfileName"
            End With

            ' The main window's caption holds the display text written by the Ok handler; the row
            ' of that name gives the PROFILE_ID value member.
            For Each Row As DataRow In dt.Rows
                If Row("ProfileName").ToString = frmMain.barProfile.Caption Then Me.lkProfile.EditValue = Row("PROFILE_ID")
            Next

        Catch ex As Exception
            ' If loading or binding the table fails, the error is shown and the form closes before
            ' the user can choose.
            XtraMessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
        End Try

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        ' EditValue stays Nothing until a row is picked or preselected, so the CInt below only
        ' runs on a real selection.
        If Me.lkProfile.EditValue Is Nothing Then
            XtraMessageBox.Show(CStr(IIf(My.Settings.Greek, "Παρακαλώ επιλέξτε προφίλ από τη λίστα", "Please choose a profile from the drop down list")), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        With frmMain
            .Profile = Me.lkProfile.Text
            .barProfile.Caption = Me.lkProfile.Text
        End With

        PROFILE_ID = CInt(Me.lkProfile.EditValue)

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
