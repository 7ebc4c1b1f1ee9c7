' Lets the user pick a device profile from the XML files in the application's XML folder, and
' shows the current main XML's "load" sections as editable fields. On load, Info builds the field
' groups from MAINXML and fills the radio group from the files. Picking an item previews that file
' in frmMain and rebuilds the field groups. OK saves the picked file name, which is kept in
' rdSelect.Tag, to settings and fully reloads it in frmMain, but only when connected or working
' offline.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports DevExpress.XtraEditors

Public Class frmSelectDevice

    ''' <summary>
    ''' Snapshot of MAINXML taken by Info; AddChildren reads from it.
    ''' </summary>
    Private Xe As XElement = Nothing

    Private Sub frmXmlInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkWorkOffline.Text = IIf(My.Settings.Greek, "Εργασία χωρίς σύνδεση", "Work offline")
        rdSelect.Properties.Items.Clear()
        LayoutControl2.Clear()
        ' A device chosen before the form is shown (Add device's "use it now") stays chosen.
        Dim chosen As String = If(String.IsNullOrEmpty(rdSelect.Text), My.Settings.LoadXml, rdSelect.Text)
        ' Info must run before the loop because it adds the radio items. Items match on Value, the
        ' file name without extension, so an unmatched name selects nothing and Shown leaves OK
        ' disabled.
        Info()
        For Each item As DevExpress.XtraEditors.Controls.RadioGroupItem In rdSelect.Properties.Items
            If item.Value = chosen Then
                rdSelect.EditValue = item.Value
                Exit For
            End If
        Next

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If MACHINE_CONNECTED Or chkWorkOffline.Checked Then
            ' Tag is set only by a selection change; if the user never changed it, the displayed
            ' text is used.
            If rdSelect.Tag Is Nothing Then rdSelect.Tag = rdSelect.Text
            My.Settings.LoadXml = rdSelect.Tag
            My.Settings.Save()
            Me.Close()
            With frmMain
                .barProfile.Caption = IIf(My.Settings.Greek, "Προφίλ", "Profile")
                ' The caption comes from the item whose Value equals the saved name; if none
                ' matches, the caption is left unchanged.
                For Each item As DevExpress.XtraEditors.Controls.RadioGroupItem In rdSelect.Properties.Items
                    If item.Value = My.Settings.LoadXml Then
                        .barXML.Caption = item.Description
                        Exit For
                    End If
                Next
                .RemoveGroups(.NAVBAR)
                .LoadTHEXML(True, My.Settings.LoadXml)
            End With
        Else
            If chkWorkOffline.Checked Then
                Me.Close()
            Else
                ' Not connected and not offline: the connection dialog opens modally and this form
                ' stays open.
                frmConnection.ShowDialog()
            End If
        End If
        ' Runs on every branch, including after the connection dialog closes.
        frmMain.ActivateWebpagesVisibility()
    End Sub

    Private Sub rdSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdSelect.SelectedIndexChanged
        Dim rd As RadioGroup = sender
        rdSelect.Tag = rd.Text
        ' Selection only previews the file (False); the full load with True happens on OK.
        frmMain.LoadTHEXML(False, rd.Text)
        Info(False)
        btnOk.Enabled = (rdSelect.SelectedIndex > -1)
        ' Every change of selection drops the TCP connection.
        frmMain.ethTCP.Disconnect()
    End Sub

    Private Sub Info(Optional AddItems As Boolean = True)
        ' Throws if the XML folder does not exist.
        Dim Files As String() = System.IO.Directory.GetFiles(Application.StartupPath & "\XML\", "*.xml")
        Xe = MAINXML
        ' Without a main XML, only the radio list is filled and no field groups appear.
        If Xe Is Nothing Then
            AddItemsToRadio(Files)
            Exit Sub
        End If
        LayoutControl2.Clear()
        ' CStr of a missing attribute gives Nothing, so elements without group="load" are skipped.
        Dim Childrens = From c In Xe.Elements Where CStr(c.Attribute("group")) = "load"

        For Each child In Childrens
            AddChildren(child.Name.LocalName)
        Next
        ' Info(False) rebuilds only the groups, so radio items are not added twice.
        If AddItems Then
            AddItemsToRadio(Files)
        End If
    End Sub

    Private Sub AddItemsToRadio(Files As String())
        For k = 0 To Files.Length - 1
            Dim fin As New System.IO.FileInfo(Files(k))
            Dim rItem As New DevExpress.XtraEditors.Controls.RadioGroupItem
            If fin.Name.StartsWith("_") Then Continue For
            Dim xml1 As XElement
            ' A malformed file throws here and stops the rest of the list.
            xml1 = XElement.Load(Files(k))
            Dim res = xml1.Element("DeviceInfo")?.Descendants()
            If res IsNot Nothing Then
                ' The description is the value of DeviceInfo's first child element; for "abc.xml"
                ' the item Value becomes "abc".
                Dim DeviceInfo = (xml1.Descendants("DeviceInfo")).Elements.Select(Function(c) c.Value).First
                rItem.Description = DeviceInfo
                rItem.Value = fin.Name.Replace(fin.Extension, "")
                ' Only files whose description matches one of this fixed set of entries are
                ' offered; all others are silently left out.
                If DeviceInfo = "ONEPLUS (DMG)" _
                        Or DeviceInfo = "ONE (CCN)" _
                        Or DeviceInfo = "AURORA (DNQ)" _
                        Or DeviceInfo = "Infocarina I-57 III (DNH)" _
                        Or DeviceInfo = "MIRKA III (DNK)" _
                        Or DeviceInfo = "NOVA II (DNF)" _
                        Or DeviceInfo = "ONE PLUS RR (DNG)" _
                        Or DeviceInfo = "ICS DELTA (DNT)" Then
                    rdSelect.Properties.Items.Add(rItem)
                End If

            End If
        Next
    End Sub

    Private Sub AddChildren(ChildrenName As String)
        ' Collects every element with this name; the group caption comes from the "c" attribute of
        ' the first one.
        Dim dd = From c In Xe.Descendants(ChildrenName)
        Dim LCG As New DevExpress.XtraLayout.LayoutControlGroup
        LCG.Text = (dd.Select(Function(d)
                                  Return d.Attribute("c").Value
                              End Function)).First
        For Each itm In dd.Descendants()
            ' Only elements with a "v" attribute become fields, labelled by their "c" attribute. A
            ' name containing "comment" (any case) gets a multi-line memo.
            If itm.Attribute("v") Is Nothing Then Continue For
            If itm.Name.ToString.ToLower.Contains("comment") Then
                Dim memo As New DevExpress.XtraEditors.MemoEdit
                memo.Name = itm.Name.ToString
                memo.Text = itm.Value
                LCG.AddItem(itm.Attribute("c"), memo)
            Else
                Dim txt As New DevExpress.XtraEditors.TextEdit
                txt.Name = itm.Name.ToString
                txt.Text = itm.Value
                LCG.AddItem(itm.Attribute("c"), txt)
            End If
        Next
        LayoutControl2.AddGroup(LCG)
    End Sub

    Private Sub frmXmlInfo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' OK stays disabled until an item is selected.
        btnOk.Enabled = (rdSelect.SelectedIndex > -1)
    End Sub

    Private Sub chkT23Fix_CheckedChanged(sender As Object, e As EventArgs) Handles chkT23Fix.CheckedChanged
        ' Pushed straight to frmMain on every toggle, independent of OK.
        frmMain.T23Fix = chkT23Fix.Checked
    End Sub
End Class
