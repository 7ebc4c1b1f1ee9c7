Imports System.Data.OleDb

''' <summary>
''' The register's sales statistics, kept in the STATS table: the register's count comes from
''' "x/0/", each row from "x/n/" (the Stats group's cmd), and a reading replaces the rows of the
''' register it came from.
''' </summary>
Public Class frmStatistics
    ''' <summary>
    ''' Used only for serial connections; each Read click opens the port and closes it in the
    ''' Finally below.
    ''' </summary>
    Dim Rs As New Rs232MAT

    Private Sub frmStatistics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnRead.Text = IIf(My.Settings.Greek, "Ανάγνωση από τη συσκευή", "Read from device")
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Grid1.DataSource = GetDataTable("SELECT * FROM STATS ORDER BY STATS_ID", My.Settings.LoadXml)
        GridView1.PopulateColumns()
        GridView1.Columns(0).Visible = False
        GridView1.BestFitColumns()
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' All three settings must be empty to count as no connection. After the connection dialog,
        ' the same check runs again, and the click ends if nothing was set.
        If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then
            XtraMessageBox.Show(IIf(My.Settings.Greek, "Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", "The device was not found. Please check the connection settings."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            frmConnection.ShowDialog()
            If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then Exit Sub
        End If
        Dim StatsCmd As String = MAINXML.Descendants("Group").First(Function(g) g.@group = "Stats").@cmd
        ' Rows are kept per register under this key, the COM port name or the IP address, and only
        ' that register's rows are replaced.
        Dim Machine As String = If(frmMain.CV = frmMain.ConnectVia.SerialPort, COMPORT, IP_ADDRESS)
        Dim Response As String = ""
        If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.OpenPort(COMPORT, BAUD_RATE, IO.Ports.Handshake.None)
        Using Conn As New OleDbConnection(My.Settings.MyConn.Replace("\DB", "\DB\" & My.Settings.LoadXml))
            Try
                ' Exit Sub inside Try still runs the Finally, which closes the port, and the Using
                ' end, which closes the connection, but it skips FillGrid.
                If Not Send(StatsCmd & "/0/", Response) Then Exit Sub
                ' Field 3 of the reply is the row count; Val gives 0 for text that is not a
                ' number, and the loop then inserts nothing, so the commit only removes this
                ' register's rows.
                Dim Count As Integer = Val(Response.Split("/"c)(3))
                Conn.Open()
                ' The delete and every insert share one transaction, so a failed reading keeps the
                ' old rows. Each command must be given Trans, or the provider refuses to run it.
                Dim Trans = Conn.BeginTransaction
                Dim Sql As New OleDbCommand("DELETE FROM STATS WHERE MACHINE = ?", Conn, Trans)
                Sql.Parameters.AddWithValue("MACHINE", Machine)
                Sql.ExecuteNonQuery()
                ' One timestamp for all rows of a reading.
                Dim Stamp As Date = Now
                For N As Integer = 1 To Count
                    If Not Send(String.Format("{0}/{1}/", StatsCmd, N), Response) Then
                        ' Rolling back here restores the rows the DELETE removed.
                        Trans.Rollback()
                        Exit Sub
                    End If
                    Dim P = Response.Split("/"c)
                    Sql = New OleDbCommand("INSERT INTO STATS (MACHINE, AA, SEARCHCODE, [DESCRIPTION], DEPARTMENT, PRICE, SOLDQUANTITY, TOTALSALES, DATESTAMP) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", Conn, Trans)
                    ' Values bind by position to the ? markers, so this order must match the
                    ' column list: reply fields 3 and 4 as text, fields 5 to 8 as numbers through
                    ' Val, and AA is the request number N.
                    For Each V In New Object() {Machine, N, P(3), P(4), Val(P(5)), Val(P(6)), Val(P(7)), Val(P(8)), Stamp}
                        Sql.Parameters.AddWithValue("?", V)
                    Next
                    Sql.ExecuteNonQuery()
                Next
                Trans.Commit()
            Catch ex As Exception
                ' No explicit rollback is needed here: disposing the connection at End Using
                ' closes it, and closing rolls back the pending transaction.
                XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
            End Try
        End Using
        FillGrid()
    End Sub

    ''' <summary>Sends one request through the chosen connection; a register error is shown and gives False.</summary>
    Private Function Send(Request As String, ByRef Response As String) As Boolean
        Dim Code As Byte
        Select Case frmMain.CV
            Case frmMain.ConnectVia.SerialPort
                ' A returned code of 0 means the exchange succeeded; TCP and cloud connections
                ' share ethTCP.
                Code = Rs.Command_Request(Request, Response)
            Case frmMain.ConnectVia.EthernetTCP, frmMain.ConnectVia.EthernetTCPCloud
                Response = frmMain.ethTCP.GetEthernetResponse(Request, Code)
            Case frmMain.ConnectVia.EthernetUDP
                Response = frmMain.ethUDP.UDP_request(Request, Code)
        End Select
        ' A reply counts only with code 0 and at least one "/"; a code-0 reply without one is
        ' reported as Rs232MAT.NoAnswer.
        If Code = 0 AndAlso Response.Contains("/") Then Return True
        If Code = 0 Then Code = Rs232MAT.NoAnswer
        XtraMessageBox.Show(If(My.Settings.Greek, "Παρουσιάστηκε το ακόλουθο σφάλμα:", "The following error occured:") & vbNewLine & "{" & Code & "} " & GetErrorFoundByLanguage(ErrCodeToString(Code)), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return False
    End Function
End Class
