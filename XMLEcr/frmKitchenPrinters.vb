' Uses the selected tab to pick between serial and Ethernet printer settings: index 0 means serial
' and any other index means Ethernet. The tab choice sets the button captions and decides which
' branch the read and write handlers take.
Imports System.Net.Sockets

Public Class frmKitchenPrinters

    ''' <summary>
    ''' Holds the slash-separated command text that the write handler builds for the serial tab.
    ''' </summary>
    Private cmd As String
    Private response As String

    Private Sub SpinEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit2.EditValueChanged

    End Sub

    Private Sub frmKitchenPrinters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        ' Any index other than 0 counts as Ethernet, so a third tab would also get the Ethernet
        ' captions.
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            'Serial
            btnRead.Text = "Read Serial Printer"
            btnWrite.Text = "Write Serial Printer"
        Else
            'Ethernet
            btnRead.Text = "Read Ethernet Printers"
            btnWrite.Text = "Write Ethernet Printers"
        End If
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click

        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            'Serial
        Else
            'Ethernet
        End If

    End Sub

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click

        ' Example: with spSerialCpl at 32, spSerialFeedLines at 3 and the second cutter type
        ' chosen, cmd becomes s/8///////0/32/3/1. With no cutter selected, the last field is -1.
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            'Serial
            cmd = String.Format("s/8///////0/{0}/{1}/{2}", spSerialCpl.Text, spSerialFeedLines.Text, cmbSerialCutterType.SelectedIndex)
        Else
            'Ethernet
        End If

    End Sub

End Class
