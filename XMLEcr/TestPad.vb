' A form for sending text commands to a device and reporting any numeric error code the device
' returns. The link used depends on frmMain.CV: a serial port through Rs, TCP or cloud TCP through
' frmMain.ethTCP, or UDP through frmMain.ethUDP. On load, the form checks the connection settings
' and sends a "v/" request. The send button appends "/" to the typed text and sends it the same
' way. Both paths turn an error code into a message using the ErrorCodes group in MAINXML, and
' both close the serial port in Finally.
Imports DevExpress.XtraEditors
Imports System.Xml.Linq
Imports System.IO.Ports
Public Class TestPad
    ''' <summary>
    ''' A single serial helper shared by both handlers. Each handler opens the port itself and
    ''' closes it in Finally, so the port is never held open between commands.
    ''' </summary>
    Dim Rs As New Rs232MAT()
    Private Sub TestPad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '
            '---Έλεγχος ύπαρξης στοιχείων επικοινωνίας----------------------
            If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then
                If My.Settings.Greek = True Then
                    XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    XtraMessageBox.Show("The device was not found. Please check the connection settings.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                frmConnection.ShowDialog()
                ' The settings are checked again after the dialog closes, and if they are still
                ' all empty the load ends without sending anything.
                If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then Return
            End If
            '---End---------
            '
            Try
                Dim _portisDefined As Boolean = False
                Dim _reply As String = ""
                Dim _request As String = ""
                ' Only the serial link is opened here. The Ethernet and UDP links are held on
                ' frmMain and used as they are.
                If frmMain.CV = frmMain.ConnectVia.SerialPort Then 'RS232
                    _portisDefined = Rs.OpenPort(COMPORT, BAUD_RATE, Handshake.None)
                End If
                '
                '
                _request = "v/" '#request simes proiontos
                '#
                ' Nothing for a Byte is 0, which counts as success. If the connection type matches
                ' no case below, the value stays 0 and the success branch runs.
                Dim _ErrNumbResult As Byte = Nothing
                '
                '------
                Select Case frmMain.CV
                    Case frmMain.ConnectVia.SerialPort
                        _ErrNumbResult = Rs.Command_Request(_request, _reply)
                    Case frmMain.ConnectVia.EthernetTCP
                        ' Both TCP variants go through the same frmMain.ethTCP object. Unlike the
                        ' serial call, the reply is the return value and the error code is passed
                        ' as the second argument.
                        _reply = frmMain.ethTCP.GetEthernetResponse(_request, _ErrNumbResult)
                    Case frmMain.ConnectVia.EthernetTCPCloud
                        _reply = frmMain.ethTCP.GetEthernetResponse(_request, _ErrNumbResult)
                    Case frmMain.ConnectVia.EthernetUDP
                        _reply = frmMain.ethUDP.UDP_request(_request, _ErrNumbResult)
                End Select
                '
                '------   
                If _ErrNumbResult <> 0 Then
                    ' The error code is looked up in the XML, and GetErrorFoundByLanguage then
                    ' picks the language half of the description. The message reads like "{5}
                    ' <description>".
                    Dim _errFound As String = ErrCodeToString(_ErrNumbResult)
                    Dim _msg_err As String = ""
                    If My.Settings.Greek = True Then
                        _msg_err = "Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbNewLine & "{" & CStr(_ErrNumbResult) & "} " & GetErrorFoundByLanguage(_errFound) & "" & vbNewLine & vbNewLine & "Θέλετε να συνεχίσετε τη τρέχουσα διαδικασία;"
                    Else
                        _msg_err = "The following error occured:" & vbNewLine & "{" & CStr(_ErrNumbResult) & "} " & GetErrorFoundByLanguage(_errFound) & "" & vbNewLine & vbNewLine & "Would you like to continue the current procedure?"
                    End If
                    '
                    Dim iResult As DialogResult = XtraMessageBox.Show(_msg_err, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    ' Answering No closes the serial port straight away. The port is closed again
                    ' in Finally on every path.
                    If iResult = System.Windows.Forms.DialogResult.No Then
                        If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
                    End If
                Else
                    '

                End If

            Catch ex As Exception
                ' Err.Description holds the message of the exception that was just caught.
                XtraMessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                ' Runs after success, after a reported error and after an exception, so the port
                ' opened at the start is always released.
                If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
            End Try
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Searches every Group element whose group attribute is "ErrorCodes" and returns the text of
    ''' the first child whose id attribute matches the code. For example, code 5 returns the text of
    ''' the child with id="5", and an unknown code returns "".
    ''' </summary>
    Private Function ErrCodeToString(ErrorCode As Integer) As String
        Dim b = MAINXML.Descendants("Group")
        Dim _result = From c As XElement In b.Where(Function(c) c.Attribute("group").Value = "ErrorCodes").Select(Function(c) c).Elements() Where c.Attribute("id").Value = ErrorCode Select New With {.Description = c.Value}
        '
        If _result.Count > 0 Then
            Return _result(0).Description
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Descriptions may hold two languages split by a colon, English first. For "Timeout:Λήξη",
    ''' Greek mode returns "Λήξη" and English mode returns "Timeout". Text without a colon is
    ''' returned whole, and any text after a second colon is dropped.
    ''' </summary>
    Private Function GetErrorFoundByLanguage(ErrorFound As String) As String
        If ErrorFound.Contains(":") = False Then Return ErrorFound
        Dim _Array As String() = ErrorFound.Split(":")
        If My.Settings.Greek = True Then
            Return _Array(1)
        Else
            Return _Array(0)
        End If
    End Function

    ''' <summary>
    ''' Sends the typed text with a "/" terminator, for example "abc" becomes "abc/". It follows the
    ''' same open, request, report and close order as the load handler.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Try
            Dim _portisDefined As Boolean = False
            Dim _reply As String = ""
            Dim _request As String = ""
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                _portisDefined = Rs.OpenPort(COMPORT, BAUD_RATE, Handshake.None)
            End If
            ' Clears the previous result so an old success message does not remain beside a new
            ' error.
            lblResponse.Text = ""
            '
            '
            _request = txtDataToSend.Text & "/"
            '#
            Dim _ErrNumbResult As Byte = Nothing
            '
            '------
            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    _ErrNumbResult = Rs.Command_Request(_request, _reply)
                Case frmMain.ConnectVia.EthernetTCP
                    _reply = frmMain.ethTCP.GetEthernetResponse(_request, _ErrNumbResult)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    _reply = frmMain.ethTCP.GetEthernetResponse(_request, _ErrNumbResult)
                Case frmMain.ConnectVia.EthernetUDP
                    _reply = frmMain.ethUDP.UDP_request(_request, _ErrNumbResult)
            End Select
            '
            '------   
            If _ErrNumbResult <> 0 Then
                Dim _errFound As String = ErrCodeToString(_ErrNumbResult)
                Dim _msg_err As String = ""
                If My.Settings.Greek = True Then
                    _msg_err = "Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbNewLine & "{" & CStr(_ErrNumbResult) & "} " & GetErrorFoundByLanguage(_errFound) & "" & vbNewLine & vbNewLine & "Θέλετε να συνεχίσετε τη τρέχουσα διαδικασία;"
                Else
                    _msg_err = "The following error occured:" & vbNewLine & "{" & CStr(_ErrNumbResult) & "} " & GetErrorFoundByLanguage(_errFound) & "" & vbNewLine & vbNewLine & "Would you like to continue the current procedure?"
                End If
                '
                Dim iResult As DialogResult = XtraMessageBox.Show(_msg_err, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If iResult = System.Windows.Forms.DialogResult.No Then
                    If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
                End If

            Else
                ' The input box is cleared only on success, so after a failed command the text
                ' stays in the box and can be sent again.
                txtDataToSend.Text = ""
                ' The reply text is not displayed.
                lblResponse.Text = If(My.Settings.Greek, "Η εντολή ολοκληρώθηκε με επιτυχία.", "The command completed successfully.")
            End If

        Catch ex As Exception
            XtraMessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Closes the serial port opened at the start of this click, whatever the outcome.
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
        End Try
    End Sub
End Class
