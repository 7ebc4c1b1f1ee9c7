' Sends a clock synchronization command, built from a 12-digit numeric key the user types in, to
' the device over the link chosen by frmMain.CV. It then reports the status byte the device
' returns, either as success or as an error message in the user's language. A nonzero status is
' looked up by id among the "ErrorCodes" group entries in MAINXML. A description can hold two
' languages separated by a colon, and GetErrorFoundByLanguage picks the side that matches
' My.Settings.Greek.
Imports DevExpress.XtraEditors
Imports System.IO.Ports

Public Class ClockSync

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click

        ' The key is checked for emptiness, then length, then numeric content; the first failed
        ' check shows its message and leaves without contacting the device.
        If txtKey.Text.Length = 0 Then
            XtraMessageBox.Show("To πεδίο 'Κλειδί συγχρονισμού με Γ.Γ.Π.Σ.' είναι υποχρεωτικό.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            If txtKey.Text.Length <> 12 Then
                XtraMessageBox.Show("To πεδίο 'Κλειδί συγχρονισμού με Γ.Γ.Π.Σ.' πρέπει να έχει μήκος 12 χαρακτήρες.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                If Not IsNumeric(txtKey.Text) Then
                    XtraMessageBox.Show("To πεδίο 'Κλειδί συγχρονισμού με Γ.Γ.Π.Σ.' πρέπει να είναι αριθμητικό.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        End If
        ' For the key 123456789012 the command sent is "=/123456789012/".
        Dim tx As String = $"=/{txtKey.Text}/"
        ' Only the serial path assigns this, so on TCP and UDP any exception is reported as device
        ' not found; on serial, one after the port opened is shown as it is.
        Dim portStatus As Integer = -1
        Dim ModePort As New Rs232MAT
        Dim status As Byte
        Try
            Dim response = ""

            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    portStatus = ModePort.OpenPort(COMPORT, BAUD_RATE, Handshake.None)
                    ' On serial, status is the return value of Command_Request; the response text
                    ' is not examined.
                    status = ModePort.Command_Request(tx, response)
                Case frmMain.ConnectVia.EthernetTCP
                    frmMain.ethTCP.GetEthernetResponse(tx, status)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    frmMain.ethTCP.GetEthernetResponse(tx, status)
                Case frmMain.ConnectVia.EthernetUDP
                    ' The text before the first "/" of the UDP reply is read as hexadecimal, so
                    ' "1A/..." gives status 26. A value above 255 makes CByte throw, which lands
                    ' in the Catch below as device not found.
                    Dim statusField As String = frmMain.ethUDP.UDP_request(tx, status).Split("/"c).FirstOrDefault
                    status = CByte(Integer.Parse(statusField, Globalization.NumberStyles.HexNumber))
            End Select


            ' Zero means success; any other value is described through the XML error table.
            If status = 0 Then
                XtraMessageBox.Show("Ο συγχρονισμός έγινε με επιτυχία", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim _errDescr = ErrCodeToString(status)
                Dim desser = ""

                If My.Settings.Greek Then
                    ' Status 5 produces a second line of "{5} " followed by the localized
                    ' description.
                    desser = "Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbNewLine & "{" & status & "} " & GetErrorFoundByLanguage(_errDescr)
                Else
                    desser = "The following error occured:" & vbNewLine & "{" & status & "} " & GetErrorFoundByLanguage(_errDescr)
                End If

                XtraMessageBox.Show(desser, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            If portStatus = -1 Then
                DeviceNotFound()

                frmConnection.ShowDialog()
            Else
                XtraMessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Finally
            ' Closing in Finally releases the serial port whether the exchange succeeded or threw;
            ' the Ethernet paths open nothing here.
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                ModePort.ClosePort()
            End If
        End Try


    End Sub

    Private Sub DeviceNotFound()
        If My.Settings.Greek Then
            XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            XtraMessageBox.Show("The device was not found. Please check the connection settings.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Function GetErrorFoundByLanguage(ErrorFound As String) As String
        ' A description without a colon is used as is. Otherwise the first piece is the English
        ' text and the second piece is the Greek text.
        If Not ErrorFound.Contains(":") Then
            Return ErrorFound
        Else
            Dim all As String() = ErrorFound.Split(":"c)
            ' Greek
            If My.Settings.Greek Then
                Return all(1)
            Else
                Return all(0)
            End If
        End If
    End Function

    Private Function ErrCodeToString(ErrorCode As Integer) As String
        ' Each element inside a Group whose "group" attribute is "ErrorCodes" is a candidate,
        ' matched by its "id" attribute against the code.
        Dim AllElements = From c In MAINXML.Descendants("Group") Where c.Attribute("group").Value = "ErrorCodes" Select c
        Dim ResultElement = From c In AllElements.Elements Where c.Attribute("id").Value = ErrorCode Select New With {.Description = c.Value}

        ' An unknown code returns an empty description, so the message shows only the bracketed
        ' number.
        If ResultElement.Count > 0 Then
            Return ResultElement(0).Description
        End If

        Return ""
    End Function

End Class
