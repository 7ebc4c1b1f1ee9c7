' Lets the user reassign a keyboard key to another function and sends that choice to the connected
' device. The constructor finds the key's current function and preselects its group and entry.
' Choosing a group refills the entry list through fillCombos. OK turns the chosen entry into a
' "G/" command, sends it over the active connection and shows any device error. Callers read
' HasError after construction and DoRead after the form closes.
Imports System.Windows.Forms
Imports System.IO.Ports
Imports DevExpress.XtraEditors

Public Class frmKeyboardSelect

    Public Property Parser As Parser
    Public Property KeyboardKey As KeyboardKey
    Public Property ButtonIndex As Integer
    Public Property Rs As Rs232MAT
    Public Property DoRead As Boolean
    Public Property INDEX As Integer
    Public Property LEVEL As Integer

    ' ReSharper disable once InconsistentNaming
    Public ID As ButtonType
    Public KeyFunction As KeyFunction

    ''' <summary>
    ''' Set only when the constructor finds no function for the given button type; the combos are
    ''' then left unfilled.
    ''' </summary>
    Public HasError As Boolean

    Sub New(pars As Parser, e As KeyboardKey, level As Lev, index As Integer, serial As Rs232MAT, buttonType As ButtonType)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Parser = pars
        Me.KeyboardKey = e
        Me.LEVEL = CInt(level)
        Me.INDEX = index
        Me.ID = buttonType
        Me.ButtonIndex = index
        Rs = serial
        ' Takes the first function in ALL_BUTTONS with this button type, or Nothing if there is
        ' none.
        KeyFunction = (From c As KeyFunction In Me.Parser.ALL_BUTTONS Where c.ButtonType = buttonType).FirstOrDefault()

        If KeyFunction Is Nothing Then
            XtraMessageBox.Show("Μη επιτρεπτή λειτουργία", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            HasError = True
            Return
        End If

        ' Group indexes map straight to GroupType values. Setting this raises
        ' cmbGroups_SelectedValueChanged, which already refills the list; the entry is selected
        ' only after that final refill.
        cmbGroups.SelectedIndex = CInt(KeyFunction.GroupType)
        Text = $"{Text} {Me.KeyFunction.Description}"
        fillCombos(KeyFunction.GroupType)
        cmbDropDown.SelectedItem = KeyFunction.Description

    End Sub

    ''' <summary>
    ''' Entries appear in ALL_BUTTONS order, and btnOk_Click relies on that same order to map a
    ''' dropdown index back to a function.
    ''' </summary>
    Public Sub fillCombos(groupType As GroupType)

        cmbDropDown.Items.Clear()
        If groupType = GroupType.Plus Then
            cmbDropDown.Items.Clear()
            Dim total As Integer = Me.Parser.DeviceVersion.TotalPlus
            ' One numbered entry per Plus item the device supports, so a total of 0 leaves the
            ' list empty.
            For i = 1 To total
                cmbDropDown.Items.Add($"ΕΙΔΟΣ {i}")
            Next
        Else
            Dim ff = From c As KeyFunction In Me.Parser.ALL_BUTTONS Where c.GroupType = groupType
            For Each t In ff
                cmbDropDown.Items.Add(t.Description)
            Next
        End If

        ' Clearing the selection keeps OK disabled until the user picks an entry.
        cmbDropDown.SelectedIndex = -1

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        ' Rebuilds the list fillCombos shows for this group, so the dropdown index picks the
        ' matching function.
        Dim bb As List(Of KeyFunction) = Me.Parser.ALL_BUTTONS.Where(Function(c) c.GroupType = cmbGroups.SelectedIndex).ToList()
        Dim selectedType As ButtonType = bb(cmbDropDown.SelectedIndex).ButtonType

        Dim ΔΕΤΗΣ As Integer = CInt(selectedType)

        Select Case selectedType

            ' These codes are sent unchanged.
            Case ButtonType.KEY, ButtonType.CANCEL

            Case ButtonType.PAYMENTS_100
                XtraMessageBox.Show("Μη επιτρεπτή λειτουργία", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return

            ' Plus entries share one base code, offset by the zero-based dropdown index; index 2
            ' sends the base code plus 2.
            Case ButtonType.PLUS_2001
                ΔΕΤΗΣ = ΔΕΤΗΣ + cmbDropDown.SelectedIndex

        End Select


        ' With index 3, level 1 and code 5 this gives "G/3/1/5/", and newer devices get
        ' "G/3/1/5/0/".
        Dim HEADER As String = $"G/{Me.INDEX}/{Me.LEVEL}/{ΔΕΤΗΣ}/"

        If frmMain.IsOldDevice = False Then
            HEADER += "0/"

        End If

        Dim myresponse As String = ""
        Dim myerr As Byte


        ' Only the serial link needs opening before each request; the other links are used through
        ' objects on frmMain.
        If frmMain.CV = frmMain.ConnectVia.SerialPort Then
            Me.Rs.OpenPort(Helper.COMPORT, Helper.BAUD_RATE, Handshake.None)
        End If

        Select Case frmMain.CV

            Case frmMain.ConnectVia.SerialPort
                myerr = Me.Rs.Command_Request(HEADER, myresponse)

            Case frmMain.ConnectVia.EthernetTCP
                myresponse = frmMain.ethTCP.GetEthernetResponse(HEADER, myerr)

            Case frmMain.ConnectVia.EthernetTCPCloud
                myresponse = frmMain.ethTCP.GetEthernetResponse(HEADER, myerr)

            Case frmMain.ConnectVia.EthernetUDP
                myresponse = frmMain.ethUDP.UDP_request(HEADER, myerr)
        End Select


        ' A nonzero code is shown with its text from the error table, and the form stays open so
        ' the user can pick again.
        If myerr <> 0 Then
            Dim myde As String = ErrCodeToString(myerr)
            Dim msg As String = ""

            If My.Settings.Greek Then
                msg = "Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbCrLf &
                    "{" & myerr & "} " & GetErrorFoundByLanguage(myde)
            Else
                msg = "The following error occured:" & vbCrLf &
                    "{" & myerr & "} " & GetErrorFoundByLanguage(myde)
            End If

            XtraMessageBox.Show(msg, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                Me.Rs.ClosePort()
            End If
            Return
        End If

        ' Tells the caller the key changed and should be read again.
        DoRead = True
        Close()

    End Sub

    ''' <summary>
    ''' Looks in the "ErrorCodes" group of MAINXML for the first child whose numeric id equals the
    ''' code, and returns an empty string when none match.
    ''' </summary>
    Private Function ErrCodeToString(ErrorCode As Integer) As String
        Dim q = From c As XElement In MAINXML.Descendants("Group") Where c.Attribute("group").Value = "ErrorCodes"
        Dim ff = (From c As XElement In q).Elements().Where(Function(c) CDbl(c.Attribute("id").Value) = ErrorCode _
            ).Select(Function(c) New KeyValue(Of String)(c.Value))

        If ff.Count > 0 Then
            Return ff(0).Description
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Texts with a colon hold two languages: "A:B" yields "B" when the Greek setting is on and "A"
    ''' otherwise. Texts without a colon, empty ones included, are returned as they are.
    ''' </summary>
    Private Function GetErrorFoundByLanguage(ErrorFound As String) As String

        If Not ErrorFound.Contains(":") Then Return ErrorFound

        Dim ee = ErrorFound.Split(":")
        If My.Settings.Greek Then
            Return ee(1)
        Else
            Return ee(0)
        End If

    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DoRead = False
        Close()
    End Sub

    Private Sub cmbCommands_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' OK needs both a real group (not index 0) and a chosen entry.
        If cmbGroups.SelectedIndex = 0 OrElse cmbDropDown.SelectedIndex = -1 Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If

        layDrop.Text = cmbGroups.SelectedItem

    End Sub

    Private Sub cmbDropDown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDropDown.SelectedIndexChanged
        If cmbGroups.SelectedIndex = 0 OrElse cmbDropDown.SelectedIndex = -1 Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refilling the list resets the entry selection, which disables OK through the dropdown
    ''' handler.
    ''' </summary>
    Private Sub cmbGroups_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedValueChanged
        Init()
        Dim selectedIndexValue As Integer = CInt(sender.SelectedIndex)
        fillCombos(CType(selectedIndexValue, GroupType))
    End Sub

    ''' <summary>
    ''' Group index 0 hides the entry list altogether, and the list's caption follows the chosen
    ''' group.
    ''' </summary>
    Sub Init()
        If cmbGroups.SelectedIndex = 0 Then
            layDrop.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Else
            layDrop.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        End If
        layDrop.Text = cmbGroups.SelectedItem
    End Sub


End Class
