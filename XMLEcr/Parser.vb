' Reads a device's key layout one key at a time over a serial, TCP or UDP link and stores each
' reply as a KeyboardKey. The constructor takes the serial wrapper and reads limits from the
' DeviceInfo section of Helper.MAINXML, so that XML must already be loaded. SetDeviceVersion must
' be called before READ, because READ takes TotalPlus and TotalKeys from it. READ first rebuilds
' ALL_BUTTONS, the list of every possible key function, and then fills ECR_BUTTONS from the
' device. Error codes are turned into text through the ErrorCodes group of the same XML.
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports DevExpress.XtraEditors

Public Class Parser
    Public Property MaxKeys As Integer
    Public Property MaxPlus As Integer
    Public Property MaxPaymentTypes As Integer
    Public Property MaxDiscountsMarkups As Integer
    Public Level1Code As Integer
    Public Level2Code As Integer
    Public Level1Key As KeyboardKey
    Public Level2Key As KeyboardKey
    ''' <summary>
    ''' Shown as the caption of the error prompt in READ. It stays Nothing unless a caller sets it.
    ''' </summary>
    Public Text As String
    Public Property Rs As Rs232MAT = Nothing


    Public Property ECR_BUTTONS As New List(Of KeyboardKey)
    Public Property ALL_BUTTONS As New List(Of KeyFunction)
    Public DeviceVersion As DeviceVersion

    Public DeviceID As DeviceID


    Sub New(ByVal rs As Rs232MAT)

        Me.Rs = rs

        MaxPlus = GetMaxI("DeviceInfo", "MaxPlus")
        MaxPaymentTypes = GetMaxI("DeviceInfo", "MaxPaymentTypes")
        MaxDiscountsMarkups = GetMaxI("DeviceInfo", "MaxDiscountsMarkups")

    End Sub

    ''' <summary>
    ''' Required before READ. A Nothing value makes READ fail on its first use of TotalPlus, and
    ''' that failure comes back as the returned message.
    ''' </summary>
    Sub SetDeviceVersion(ByVal deviceVersion As DeviceVersion)
        Me.DeviceVersion = deviceVersion
    End Sub

    Sub SetDeviceID(ByVal deviceId As DeviceID)
        Me.DeviceID = deviceId
    End Sub

    ''' <summary>
    ''' Returns a message when the link settings are empty or an exception occurs. A finished loop,
    ''' or the user choosing to stop, runs past the end and returns Nothing.
    ''' </summary>
    Function READ() As String
        Try

            ' When the port, baud rate and IP settings are all empty, READ opens no connection and
            ' returns a "not found" text in the chosen language.
            If Helper.COMPORT = "" And Helper.BAUD_RATE = "" And Helper.IP_ADDRESS = "" Then
                If My.Settings.Greek = True Then
                    Return "Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας."
                Else
                    Return "The device was not found. Please check the connection settings."
                End If
            End If
            With Me
                Try
                    Dim response As String = ""
                    Dim request As String = ""

                    ' Fresh lists on each call, so a repeated READ does not add keys to those of
                    ' an earlier read.
                    Me.ECR_BUTTONS = New List(Of KeyboardKey)
                    Me.ALL_BUTTONS = New List(Of KeyFunction)
                    Dim BTN As New KeyboardKey
                    For Each item In [System].[Enum].GetValues(GetType(ButtonType))
                        Dim Value As ButtonType = item
                        If Value = ButtonType.PLUS_2001 Then
                            ' The loop bound is inclusive, so TotalPlus = 2 adds three entries
                            ' with codes PLUS_2001+0..+2, labelled 1, 2 and 3.
                            For i = 0 To Me.DeviceVersion.TotalPlus
                                Me.ALL_BUTTONS.Add(New KeyFunction(GroupType.Plus, Value + i, String.Format("ΕΙΔΟΣ {0}", i + 1), True))
                            Next
                        Else
                            Me.ALL_BUTTONS.Add(BTN.GetDescription(Value))
                        End If
                    Next


                    ' Only the serial link is opened here. The network links go through objects
                    ' held by frmMain.
                    If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                        Rs.OpenPort(Helper.COMPORT, Helper.BAUD_RATE, System.IO.Ports.Handshake.None)
                    End If

                    For i = 1 To Me.DeviceVersion.TotalKeys
                        ' Older devices take the request without the trailing field: key 5 gives
                        ' "B/5/" instead of "B/5/0/".
                        If frmMain.IsOldDevice Then
                            request = String.Format("B/{0}/", i)
                        Else
                            request = String.Format("B/{0}/0/", i)
                        End If

                        Dim keyItem As New KeyboardKey
                        keyItem.Id = i
                        Dim ErrCode As Byte
                        Select Case frmMain.CV

                            Case frmMain.ConnectVia.SerialPort
                                ErrCode = Me.Rs.Command_Request(request, response)
                            Case frmMain.ConnectVia.EthernetTCP
                                response = frmMain.ethTCP.GetEthernetResponse(request, ErrCode)
                            Case frmMain.ConnectVia.EthernetTCPCloud
                                response = frmMain.ethTCP.GetEthernetResponse(request, ErrCode)
                            Case frmMain.ConnectVia.EthernetUDP
                                response = frmMain.ethUDP.UDP_request(request, ErrCode)
                        End Select

                        ' The prompt defaults to No. Yes skips this key, leaving it out of
                        ' ECR_BUTTONS, and goes on to the next one. No closes a serial port and
                        ' leaves the loop.
                        If ErrCode <> 0 Then

                            Dim ErrorFound As String = Me.ErrCodeToString(ErrCode)
                            Dim TextOutput As String = ""
                            If My.Settings.Greek Then
                                TextOutput = "Παρουσιάστηκε το ακόλουθο σφάλμα:" + vbNewLine + "{" & ErrCode & "} " + GetErrorFoundByLanguage(ErrorFound) + vbCrLf + vbCrLf + "Θέλετε να συνεχίσετε τη τρέχουσα διαδικασία;"
                            Else
                                TextOutput = "The following error occured:" + vbNewLine + "{" & ErrCode & "} " + GetErrorFoundByLanguage(ErrorFound) + vbCrLf + vbCrLf + "Would you like to continue the current procedure?"
                            End If
                            Dim IsOK = DevExpress.XtraEditors.XtraMessageBox.Show(TextOutput, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                            If IsOK = DialogResult.No Then
                                If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                                    Rs.ClosePort()
                                End If
                                Exit For
                            End If

                        Else
                            With keyItem
                                .Response = response
                                ' Codes from 2001 up belong to the range built from PLUS_2001. The
                                ' label is rebuilt as a 1-based item number from reply field 3 or
                                ' 4 (0-based), so 2003 gives ΕΙΔΟΣ 3.
                                If .Level1Code >= 2001 OrElse .Level2Code >= 2001 Then
                                    If .Level1Code >= 2001 Then
                                        Dim MyIndex As Integer = response.Split("/")(3)
                                        .Description1 = String.Format("ΕΙΔΟΣ {0}", MyIndex - 2001 + 1)
                                    End If
                                    If .Level2Code >= 2001 Then
                                        ' The string is converted implicitly for the subtraction.
                                        ' Text that is not numeric throws, and the outer Catch of
                                        ' this Try reports it.
                                        Dim MyIndex As String = response.Split("/")(4)

                                        .Description2 = String.Format("ΕΙΔΟΣ {0}", MyIndex - 2001 + 1)
                                    End If

                                    Me.ECR_BUTTONS.Add(keyItem)
                                Else
                                    Me.ECR_BUTTONS.Add(keyItem)
                                End If

                            End With
                        End If
                    Next

                Catch ex As Exception
                    ' Gives the text of the Visual Basic Err object. Finally still closes a serial
                    ' port before the value is returned.
                    Return [Err].Description
                Finally
                    If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                        Rs.ClosePort()
                    End If
                End Try
            End With
        Catch ex As Exception
            ' Catches failures that happen outside the inner Try.
            Return ex.Message
        Finally

        End Try


    End Function


    ''' <summary>
    ''' Returns the first child of any CustomTag element whose local name matches, parsed as an
    ''' integer. With no match the function ends without Return and gives 0. A non-numeric value
    ''' throws.
    ''' </summary>
    Private Function GetMaxI(ByVal CustomTag As String, ByVal name As String) As Integer
        Dim nodes = From c In Helper.MAINXML.Descendants(CustomTag).Elements() Select c
        For Each node As XElement In nodes
            If node.Name.LocalName = name Then
                Return Integer.Parse(node.Value)
            End If
        Next

    End Function

    Function ErrCodeToString(ByVal ErrorCode As Integer) As String

        ' Every Group element needs a group attribute, or reading .Value throws.
        Dim code = From c In Helper.MAINXML.Descendants("Group") Where c.Attribute("group").Value = "ErrorCodes" Select c
        ' Matches the child whose id attribute equals the code and keeps its text. When no child
        ' matches, the function returns "".
        Dim result = From c In code.Elements() Where c.Attribute("id").Value = ErrorCode Select New With {.Description = c.Value}


        If result.Count > 0 Then
            Return result(0).Description

        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' A text with a colon is read as English before it and Greek after it. "Timeout:Λήξη" gives
    ''' "Λήξη" when Greek is set. Anything after a second colon is dropped, and a text without a
    ''' colon is returned as it is.
    ''' </summary>
    Public Function GetErrorFoundByLanguage(ByVal ErrorFound As String) As String
        If ErrorFound.Contains(":") Then
            Dim spliter As String() = ErrorFound.Split(":")
            If My.Settings.Greek = True Then
                Return spliter(1)
            Else
                Return spliter(0)
            End If
        Else
            Return ErrorFound
        End If

    End Function

End Class
