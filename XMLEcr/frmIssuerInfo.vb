''' <summary>
''' The invoice issuer's details as the register holds them: "i/1/" reads them (fields 3 to 9),
''' "I/1/name/activity/address/city/VAT number/tax office/phone/" programs them.
''' </summary>
Public Class frmIssuerInfo
    ''' <summary>
    ''' The order here is the order of the fields on the wire: Read fills box i from reply field 3 +
    ''' i, and Program joins the boxes in this order, so moving a box changes both.
    ''' </summary>
    Private Function Fields() As DevExpress.XtraEditors.TextEdit()
        Return {txtName, txtActivity, txtAddress, txtCity, txtAfm, txtDoy, txtPhone}
    End Function

    Private Sub frmIssuerInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim captions = If(My.Settings.Greek,
            {"Επωνυμία", "Δραστηριότητα", "Διεύθυνση", "Πόλη", "Α.Φ.Μ.", "Δ.Ο.Υ.", "Τηλέφωνο"},
            {"Name", "Activity", "Address", "City", "VAT number", "Tax office", "Phone"})
        ' Labels and captions pair by index, so both arrays must keep the order Fields uses.
        Dim labels = {lblName, lblActivity, lblAddress, lblCity, lblAfm, lblDoy, lblPhone}
        For i = 0 To 6
            labels(i).Text = captions(i)
        Next
        Text = If(My.Settings.Greek, "Στοιχεία εκδότη", "Invoice issuer details")
        btnRead.Text = If(My.Settings.Greek, "Ανάγνωση", "Read")
        btnProgram.Text = If(My.Settings.Greek, "Προγραμματισμός", "Program")
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' Nothing leaves the boxes as they were; for example, the phone (i = 6) comes from f(9).
        Dim f = Ask("i/1/", Text)
        If f Is Nothing Then Exit Sub
        For i = 0 To 6
            Fields()(i).Text = f(3 + i)
        Next
    End Sub

    Private Sub btnProgram_Click(sender As Object, e As EventArgs) Handles btnProgram.Click
        ' Gives "I/1/" plus the seven texts joined by "/" and one closing "/", so seven boxes make
        ' seven fields.
        If Ask("I/1/" & String.Join("/", Fields().Select(Function(t) t.Text)) & "/", Text) IsNot Nothing Then
            XtraMessageBox.Show(If(My.Settings.Greek, "Η εντολή ολοκληρώθηκε με επιτυχία.", "The command completed successfully."), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
