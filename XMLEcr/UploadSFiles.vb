''' <summary>
''' "y/" has the register send its day's files to the tax service; the reply gives the files sent
''' now (field 3) and all sent so far (field 4).
''' </summary>
Public Class UploadSFiles
    Private Sub UploadSFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = If(My.Settings.Greek, "Αποστολή αρχείων ημέρας", "Send the day's files")
        btnSend.Text = If(My.Settings.Greek, "Αποστολή", "Send")
        lblResult.Text = ""
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        lblResult.Text = ""
        Dim f = Ask("y/", Text)
        If f Is Nothing Then Exit Sub
        lblResult.Text = String.Format(If(My.Settings.Greek, "Στάλθηκαν {0} αρχεία. Σύνολο αποσταλμένων: {1}.", "{0} files sent. Sent in total: {1}."), f(3), f(4))
    End Sub
End Class
