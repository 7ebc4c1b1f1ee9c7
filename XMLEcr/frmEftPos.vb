Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEftPos
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables & Properties"
    ''' <summary>
    ''' Dim at class level makes Xe private to frmEftPos. It is Nothing until some code assigns it,
    ''' so any member reading it before then must allow for Nothing.
    ''' </summary>
    Dim Xe As XElement
#End Region

    ''' <summary>
    ''' Each slot's controls are named with the slot number (the buttons' Tag): eftPosDesc1,
    ''' txtIpAddress1, upPort1, upTimeout1, chkActive1, radioProtocol1, bitmapIndex1_1 to
    ''' bitmapIndex1_3, chkPayments1, chkSynallages1.
    ''' </summary>
    Private Function Slot(name As String, n As Integer) As Control
        Return LayoutControl1.Controls(name & n)
    End Function

    ''' <summary>
    ''' A slot on the wire, after "E/slot/" and after "e/slot/" in the reply: description, IP
    ''' address, port, timeout, active (0/1), protocol (1/2), bitmap indexes 1-3, payments and
    ''' transactions, each of the last two the sum of 2^(value-1) of its checked items.
    ''' </summary>
    Friend Function SlotFields(n As Integer) As String
        Dim f As New List(Of String) From {
            Slot("eftPosDesc", n).Text, Slot("txtIpAddress", n).Text,
            Typed(Slot("upPort", n)), Typed(Slot("upTimeout", n)),
            If(CType(Slot("chkActive", n), CheckBox).Checked, 1, 0), CType(Slot("radioProtocol", n), DevExpress.XtraEditors.RadioGroup).EditValue}
        For k = 1 To 3
            f.Add(Typed(Slot("bitmapIndex" & n & "_", k)))
        Next
        For Each list In {"chkPayments", "chkSynallages"}
            Dim c = CType(Slot(list, n), DevExpress.XtraEditors.CheckedListBoxControl)
            f.Add(c.Items.GetCheckedValues().Sum(Function(v) 2 ^ (CInt(v) - 1)))
        Next
        Return String.Join("/", f) & "/"
    End Function

    Private Sub ShowSlot(n As Integer, f As String())
        Slot("eftPosDesc", n).Text = f(3)
        Slot("txtIpAddress", n).Text = f(4)
        Fit(Slot("upPort", n), f(5))
        Fit(Slot("upTimeout", n), f(6))
        CType(Slot("chkActive", n), CheckBox).Checked = (f(7) = "1")
        CType(Slot("radioProtocol", n), DevExpress.XtraEditors.RadioGroup).EditValue = CShort(f(8))
        For k = 1 To 3
            Fit(Slot("bitmapIndex" & n & "_", k), f(8 + k))
        Next
        For Each x In {New With {.List = "chkPayments", .Bits = CInt(f(12))}, New With {.List = "chkSynallages", .Bits = CInt(f(13))}}
            Dim c = CType(Slot(x.List, n), DevExpress.XtraEditors.CheckedListBoxControl)
            For i = 0 To c.Items.Count - 1
                c.SetItemChecked(i, (x.Bits And (1 << (CInt(c.Items(i).Value) - 1))) <> 0)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sets a number box's value and its text: Mono's NumericUpDown drops a typed text when its own
    ''' formatting before left the text as it was (a box still at its designer's 0, say), and then
    ''' shows that text over a value set again to the same number.
    ''' </summary>
    Private Shared Sub Fit(up As NumericUpDown, value As String)
        up.Value = Math.Min(up.Maximum, Math.Max(up.Minimum, CDec(value)))
        up.Text = CStr(up.Value)
    End Sub

    ''' <summary>A number box's value as the user sees it (see Fit).</summary>
    Private Shared Function Typed(up As NumericUpDown) As Integer
        Fit(up, Val(up.Text))
        Return up.Value
    End Function

    Private Sub Done()
        XtraMessageBox.Show(If(My.Settings.Greek, "Η εντολή ολοκληρώθηκε με επιτυχία.", "The command completed successfully."), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead1.Click, btnRead2.Click, btnRead3.Click
        Dim n As Integer = CInt(sender.Tag)
        Dim f = Ask($"e/{n}/", Text)
        If f IsNot Nothing Then ShowSlot(n, f)
    End Sub

    Private Sub btnProgram_Click(sender As Object, e As EventArgs) Handles btnProgram1.Click, btnProgram2.Click, btnProgram3.Click
        Dim n As Integer = CInt(sender.Tag)
        ' Newer devices take one more "0/" field.
        Dim request As String = $"E/{n}/" & SlotFields(n)
        If Not frmMain.IsOldDevice Then request &= "0/"
        If Ask(request, Text) IsNot Nothing Then Done()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete1.Click, btnDelete2.Click, btnDelete3.Click
        If Ask($"E/{sender.Tag}/", Text) IsNot Nothing Then Done()
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck1.Click, btnCheck2.Click, btnCheck3.Click
        Dim f = Ask($"t/{sender.Tag}/", Text)
        If f IsNot Nothing Then XtraMessageBox.Show(f(3), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' VAR-2 uses the three bitmap indexes; VAR-1 does not. The slot comes from the name, as the
    ''' designer chooses the protocol before it sets the Tag.
    ''' </summary>
    Private Sub radioProtocol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles radioProtocol1.SelectedIndexChanged, radioProtocol2.SelectedIndexChanged, radioProtocol3.SelectedIndexChanged
        For k = 1 To 3
            Slot("bitmapIndex" & CStr(sender.Name).Last() & "_", k).Enabled = (CInt(sender.EditValue) = 2)
        Next
    End Sub
End Class
