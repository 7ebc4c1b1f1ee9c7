Imports System.IO.Ports

''' <summary>
''' One request to the register over the connection frmMain.CV names, as TestPad and ClockSync
''' send theirs. The EFTPOS, issuer, web-service and day-file screens use it.
''' </summary>
Module EcrRequest
    ''' <summary>
    ''' Returns the reply's fields (0 is the status). With no connection set the connection dialog
    ''' opens; a register that does not answer gives the device-not-found message, and an error
    ''' status its ErrorCodes text. Those three return Nothing.
    ''' </summary>
    Public Function Ask(request As String, caption As String) As String()
        If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then
            DeviceNotFound(caption)
            frmConnection.ShowDialog()
            If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then Return Nothing
        End If

        Dim status As Byte
        Dim response As String = ""
        Select Case frmMain.CV
            Case frmMain.ConnectVia.SerialPort
                Dim Rs As New Rs232MAT
                If Rs.OpenPort(COMPORT, BAUD_RATE, Handshake.None) = -1 Then
                    DeviceNotFound(caption)
                    frmConnection.ShowDialog()
                    Return Nothing
                End If
                status = Rs.Command_Request(request, response)
                Rs.ClosePort()
            Case frmMain.ConnectVia.EthernetUDP
                response = frmMain.ethUDP.UDP_request(request, status)
            Case Else
                response = frmMain.ethTCP.GetEthernetResponse(request, status)
        End Select

        If status = 0 And Not response.Contains("/") Then
            DeviceNotFound(caption)
            Return Nothing
        End If
        If status <> 0 Then
            Dim text As String = GetErrorFoundByLanguage(ErrCodeToString(status))
            XtraMessageBox.Show(If(My.Settings.Greek, "Παρουσιάστηκε το ακόλουθο σφάλμα:", "The following error occured:") & vbNewLine & "{" & status & "} " & text, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        Return response.Split("/"c)
    End Function

    Private Sub DeviceNotFound(caption As String)
        XtraMessageBox.Show(If(My.Settings.Greek, "Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", "The device was not found. Please check the connection settings."), caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
End Module
