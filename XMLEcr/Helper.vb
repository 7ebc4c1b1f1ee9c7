' Shared helpers for a desktop tool that programs a device's keys and keeps its data in Access
' databases through OleDb. SendCommand sends one text command over serial, TCP or UDP, depending
' on frmMain.CV. It looks up error text in MAINXML, so that element must be loaded before any
' failure is reported. Import and Export move the key layout between JSON files and
' Parser.ECR_BUTTONS. Import can then send one G command per key level. The SQL helpers build
' statement text from field names, frmPLU.Types and values, and run it against the database chosen
' by My.Settings.LoadXml or by a name passed in.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json
Imports System.Data.OleDb

Module Helper
    ''' <summary>
    ''' DefaultToMaximumLength returns this width for STRING fields.
    ''' </summary>
    Public Const MaxStringLength As Integer = 240
    Public Const MinTime As Integer = 0
    ''' <summary>
    ''' 235959 is a six-digit value, matching the six-character width DefaultToMaximumLength gives
    ''' TIME.
    ''' </summary>
    Public Const MaxTime As Integer = 235959
    ''' <summary>
    ''' The amount limits carry two decimals, like DECIMAL(12, 2) in TypeToDbType. The quantity
    ''' limits carry three, like DECIMAL(10, 3), and the rate limit six, like DECIMAL(11, 6).
    ''' </summary>
    Public Const MinAmount As Double = -99999999.99
    Public Const MaxAmount As Double = 99999999.99
    Public Const MinQuantity As Double = -999999.999
    Public Const MaxQuantity As Double = 999999.999
    Public Const MinRate As Double = 0
    Public Const MaxRate As Double = 9999.999999
    Public Const MinPercent As Double = 0
    Public Const MaxPercent As Double = 100
    ''' <summary>
    ''' The day and month are both 01, so the parse gives the same date whichever order the current
    ''' culture reads them in.
    ''' </summary>
    Public MinDate As DateTime = DateTime.Parse("01/01/1199")
    ''' <summary>
    ''' Nothing assigned to a DateTime gives DateTime.MinValue.
    ''' </summary>
    Public MaxDate As DateTime = Nothing
    ''' <summary>
    ''' Chr(34) is the double-quote character.
    ''' </summary>
    Public Quotes As Char = Chr(34)
    Public PROFILE_ID As Integer
    Public DefaultPROFILE As String = "DEFAULT"
    Public COMPORT As String = ""
    Public BAUD_RATE As String = ""
    Public MACHINE_CONNECTED As Boolean = False
    Public IP_ADDRESS As String = ""
    ''' <summary>
    ''' ReservedToNormal compares lowercased names against these entries, so any new entry must be
    ''' written in lowercase to match.
    ''' </summary>
    Dim SqlReservedWords() As String = {"index", "description", "open", "decimal", "null", "date", "time", "autoincrement"}
    ''' <summary>
    ''' ErrCodeToString searches this element for Group elements whose group attribute is
    ''' ErrorCodes, so it must be loaded before any command error is reported.
    ''' </summary>
    Public MAINXML As XElement

    ''' <summary>
    ''' Builds one column per property of T, using TypeDescriptor order and the property's type,
    ''' then one row per item. An empty list yields a table with columns but no rows.
    ''' </summary>
    Public Function ToDataTable(Of T)(data As IList(Of T)) As DataTable
        Dim props = TypeDescriptor.GetProperties(GetType(T))
        Dim table = New DataTable()
        For i = 0 To props.Count - 1
            Dim prop = props(i)
            table.Columns.Add(prop.Name, prop.PropertyType)
        Next
        ' One value array is reused for every item. Rows.Add stores the values in the new row, so
        ' refilling the array does not change rows already added.
        Dim values(props.Count - 1) As Object
        For Each item As T In data
            For i As Integer = 0 To values.Length - 1
                values(i) = props(i).GetValue(item)
            Next
            table.Rows.Add(values)
        Next
        Return table
    End Function

    ''' <summary>
    ''' This is the Modules folder under the application's startup folder.
    ''' </summary>
    Public ModulesDir As String = Application.StartupPath & "\Modules"
    Public Function ErrCodeToString(ErrorCode As Integer) As String
        ' Takes the child elements of every ErrorCodes group and keeps those whose id attribute
        ' equals the code; for example an element with id 12 matches code 12. The element's text
        ' becomes the description.
        Dim ErrorDescription = (From Group In MAINXML.Descendants("Group")
                             Where Group.Attribute("group").Value = "ErrorCodes"
                             Select Group).Elements.Where(Function(c) c.Attribute("id").Value = ErrorCode).Select(Function(c) New With {.Description = c.Value})
        ' Only the first match is used. With no match the result is an empty string, and
        ' SendCommand then shows just the code in braces.
        If ErrorDescription.Count > 0 Then
            Return ErrorDescription(0).Description
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Descriptions hold two language variants split by a colon. Text before the first colon is
    ''' returned when the Greek setting is off, and text after it when it is on. For example "A:B"
    ''' gives "B" with Greek and "A" without. Text with no colon is returned as is.
    ''' </summary>
    Public Function GetErrorFoundByLanguage(ErrorFound As String) As String
        If Not ErrorFound.Contains(":") Then
            Return ErrorFound
        End If

        Dim s As String() = ErrorFound.Split(":")
        If My.Settings.Greek Then
            Return s(1)
        Else
            Return s(0)
        End If
    End Function

    ''' <summary>
    ''' Sends one command and shows any device error in a message box; nothing is returned to the
    ''' caller. On a serial link the port is opened with COMPORT and BAUD_RATE on every call, so
    ''' both must be set first.
    ''' </summary>
    Public Sub SendCommand(rs As Rs232MAT, writeCommand As String)
        Dim response As String = ""
        ' Zero means success. The serial call returns the code, while the Ethernet calls fill it
        ' through their second argument.
        Dim ErrorCode As Byte
        If frmMain.CV = frmMain.ConnectVia.SerialPort Then
            rs.OpenPort(COMPORT, BAUD_RATE, IO.Ports.Handshake.None)
        End If

        Select Case frmMain.CV
            Case frmMain.ConnectVia.SerialPort
                ErrorCode = rs.Command_Request(writeCommand, response)
            Case frmMain.ConnectVia.EthernetTCP
                response = frmMain.ethTCP.GetEthernetResponse(writeCommand, ErrorCode)
            Case frmMain.ConnectVia.EthernetTCPCloud
                response = frmMain.ethTCP.GetEthernetResponse(writeCommand, ErrorCode)
            Case frmMain.ConnectVia.EthernetUDP
                response = frmMain.ethUDP.UDP_request(writeCommand, ErrorCode)
        End Select

        ' The message reads "{code} description"; for example code 7 with no XML entry shows "{7}
        ' " under the header line. The serial port is closed after the error is shown.
        If ErrorCode <> 0 Then
            Dim ErrorDescription As String = ErrCodeToString(ErrorCode)
            Dim Text As String = ""
            If My.Settings.Greek Then
                Text = "Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbNewLine & "{" & ErrorCode & "} " & GetErrorFoundByLanguage(ErrorDescription)
            Else
                Text = "The following error occured:" & vbNewLine & "{" & ErrorCode & "} " & GetErrorFoundByLanguage(ErrorDescription)
            End If
            XtraMessageBox.Show(Text, "Μήνυμα", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                rs.ClosePort()
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Loads a JSON key layout, checks that it belongs to the connected device, and installs it in
    ''' Parser and on the form. If the user agrees, it then programs every allowed key level on the
    ''' device.
    ''' </summary>
    Public Sub Import(Parser As Parser, level As Lev, rs As Rs232MAT, form As XtraForm)
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Json|*.json"
        ofd.FileName = Parser.DeviceID.DeviceSerialNumber
        If ofd.ShowDialog = DialogResult.OK Then
            Dim content As String = My.Computer.FileSystem.ReadAllText(ofd.FileName)
            Dim KeysInJson As Machine = JsonConvert.DeserializeObject(Of Machine)(content)
            ' A file for another serial number is rejected before Parser or the form is touched.
            If Parser.DeviceID.DeviceSerialNumber <> KeysInJson.DeviceId.DeviceSerialNumber Then
                XtraMessageBox.Show(String.Format("Παρακαλώ επιλέξτε το αρχείο προγραμματισμού για τη συσκευή {0}", Parser.DeviceID.DeviceSerialNumber + vbNewLine + "Το αρχείο που έχετε επιλέξει ανήκει στη συσκευή " + KeysInJson.DeviceId.DeviceSerialNumber), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' This box offers only OK, and any other result stops the import.
            Dim dr As DialogResult = (XtraMessageBox.Show("Το αρχείο περιέχει προγραμματισμό πλήκτρων για τη συσκευή" & vbNewLine & KeysInJson.DeviceId.DeviceSerialNumber, KeysInJson.DeviceId.DeviceSerialNumber, MessageBoxButtons.OK, MessageBoxIcon.Information))
            If dr <> DialogResult.OK Then Exit Sub
            Parser.ECR_BUTTONS = New List(Of KeyboardKey)
            Parser.ECR_BUTTONS = KeysInJson.Keyes
            ' The form is refreshed before the programming question, so the imported layout is
            ' shown even if the user declines to send it.
            SetButtons(Parser, level, form)
            Dim answer As DialogResult = XtraMessageBox.Show("Η εισαγωγή του αρχείου έγινε με επιτυχία." & vbNewLine & "Θελετε να πραγματοποιηθεί ο προγραμματισμός των πλήκτρων;", Parser.DeviceID.DeviceSerialNumber, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, DevExpress.Utils.DefaultBoolean.True)
            If answer <> DialogResult.OK Then Exit Sub

            Dim writeCommand As String = ""
            ' Each key yields at most two commands, with level index 0 for level 1 and 1 for level
            ' 2. SHIFT codes and levels not allowed for programming are skipped. For example, Id 5
            ' with level-1 code 12 gives "G/5/0/12/", and devices that are not old get
            ' "G/5/0/12/0/".
            For Each btn As KeyboardKey In Parser.ECR_BUTTONS
                If btn.Level1Code <> ButtonType.SHIFT Then
                    If btn.AllowProgram1 Then
                        writeCommand = String.Format("G/{0}/0/{1}/", btn.Id, CInt(btn.Level1Code))
                        If Not frmMain.IsOldDevice Then writeCommand = writeCommand + "0/"
                        ' A failing command only shows its message, and the loop goes on with the
                        ' next key, so the final message appears either way.
                        SendCommand(rs, writeCommand)
                    End If
                End If

                If btn.Level2Code <> ButtonType.SHIFT Then
                    If btn.AllowProgram2 Then
                        writeCommand = String.Format("G/{0}/1/{1}/", btn.Id, CInt(btn.Level2Code))
                        If Not frmMain.IsOldDevice Then writeCommand = writeCommand + "0/"
                        SendCommand(rs, writeCommand)
                    End If
                End If
            Next
            XtraMessageBox.Show("Η διαδικασία προγραμματισμού των πλήκτρων ολοκληρώθηκε", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Only SimpleButtons held directly in form.Controls are matched, by control Name against key
    ''' Name. A matched button gets the key in its Tag and that level's text and enabled state.
    ''' Lev.Level1 selects the level-1 fields, and any other level selects the level-2 fields.
    ''' Buttons with no matching key are left as they are.
    ''' </summary>
    Public Sub SetButtons(Parser As Parser, level As Lev, form As XtraForm)
        For Each ctrl In form.Controls
            If TypeOf ctrl Is SimpleButton Then
                Dim e As KeyboardKey = (From b As KeyboardKey In Parser.ECR_BUTTONS
                    Where b.Name = CType(ctrl, SimpleButton).Name
                    Select b).FirstOrDefault
                If Not e Is Nothing Then
                    CType(ctrl, SimpleButton).Tag = e
                    If level = Lev.Level1 Then
                        CType(ctrl, SimpleButton).Text = e.Description1
                        CType(ctrl, SimpleButton).Enabled = e.AllowProgram1
                    Else
                        CType(ctrl, SimpleButton).Text = e.Description2
                        CType(ctrl, SimpleButton).Enabled = e.AllowProgram2
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the device id, the version and the current key list as JSON. The file name defaults
    ''' to the serial number, which Import later checks against the device. An existing file is
    ''' overwritten.
    ''' </summary>
    Public Sub Export(Parser As Parser)
        Dim Machine As New Machine With {
         .DeviceId = Parser.DeviceID,
         .DeviceVersion = Parser.DeviceVersion,
         .Keyes = Parser.ECR_BUTTONS
        }
        Dim json As String = JsonConvert.SerializeObject(Machine)
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Json|*.json"
        sfd.FileName = Parser.DeviceID.DeviceSerialNumber
        If sfd.ShowDialog = DialogResult.OK Then
            My.Computer.FileSystem.WriteAllText(sfd.FileName, json, False)
            XtraMessageBox.Show("Η αποθήκευση του αρχείου έγινε με επιτυχία", Parser.DeviceID.DeviceSerialNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Builds "UPDATE CustomTag SET col='value', ..." over every grid column except CustomTag_ID,
    ''' doubling single quotes inside values. The WHERE clause uses the first grid column's field
    ''' name and the row's first value, so that column must hold the key. Row values are read by
    ''' column handle, so grid column order must match the DataRow's column order.
    ''' </summary>
    Sub UpdateRow(UniqueID As String, CustomTag As String, Gv As GridView, Row As DataRow)
        Dim Tmp As String = ""
        Dim First As Boolean = True
        Tmp = Tmp + String.Format("UPDATE {0} SET ", CustomTag)
        For Index As Integer = 0 To Gv.Columns.Count - 1
            If Gv.Columns(Index).FieldName <> (CustomTag & "_ID") Then
                ' When the grid has exactly two columns and one of them is ProfileName, the main
                ' form's profile caption is set to the edited name.
                If Gv.Columns.Count - 1 = 1 Then
                    Select Case Gv.Columns(Index).FieldName
                        Case "ProfileName"
                            frmMain.barProfile.Caption = Row(Gv.Columns(Index).ColumnHandle)
                    End Select
                End If
                If Not First Then Tmp = Tmp + ", "
                Tmp = Tmp + String.Format("{0}='{1}'", ReservedToNormal(Gv.Columns(Index).FieldName), Row(Gv.Columns(Index).ColumnHandle).ToString().Replace("'", "''"))
                First = False
            End If
        Next
        Tmp = Tmp + String.Format(" WHERE {0}='{1}'", Gv.Columns(0).FieldName, Row(0).ToString().Replace("'", "''"))
        ExecuteSql(Tmp)
    End Sub

    ''' <summary>
    ''' Builds an INSERT in two passes over the same list, first names and then values. Both passes
    ''' skip the same entries (the name "null" when ExcludeNULLs is set), so columns and values stay
    ''' aligned. Each item appends a two-character separator, and the last one is cut off after each
    ''' pass.
    ''' </summary>
    Function InsertRecords(UniqueID As String, CustomTag As String, List As List(Of MyDataSet), Optional ExcludeNULLs As Boolean = False, Optional ReplaceWithComma As Boolean = True)
        Dim SQLcmd As String = ""
        SQLcmd = SQLcmd + String.Format("INSERT INTO {0}(", CustomTag)
        For i As Integer = 0 To List.Count - 1
            If Not (List(i).Name.ToLower = "null" And ExcludeNULLs) Then
                SQLcmd = SQLcmd + ReservedToNormal(List(i).Name) & ", "
            End If
        Next
        SQLcmd = SQLcmd.Substring(0, SQLcmd.Length - 2) + ") VALUES ("
        For i As Integer = 0 To List.Count - 1
            ' For PARAMS_SALES the exchangerate value is cleared, so it is inserted as ''.
            If List(i).Name.ToLower = "exchangerate" AndAlso CustomTag = "PARAMS_SALES" Then List(i).Value = ""
            If Not (List(i).Name.ToLower = "null" And ExcludeNULLs) Then
                ' BIT values go in unquoted. All other values are quoted after ToDbType.
                If List(i).Types = frmPLU.Types.BIT Then
                    SQLcmd = SQLcmd + String.Format("{0} , ", ToDbType(List(i).Types, List(i).Value.Replace("'", "''")))
                Else
                    Dim Temp As String = String.Format("'{0}' , ", ToDbType(List(i).Types, List(i).Value.Replace("'", "''")))
                    If List(i).Types = frmPLU.Types.STRING Then
                        SQLcmd = SQLcmd + Temp
                    Else
                        ' For non-string types every '.' becomes ','; for example an AMOUNT of
                        ' "12.50" is written as '12,50'.
                        If ReplaceWithComma Then
                            SQLcmd = SQLcmd + Temp.Replace(".", ",")
                        Else
                            SQLcmd = SQLcmd + Temp
                        End If
                    End If
                End If
            End If
        Next
        SQLcmd = SQLcmd.Substring(0, SQLcmd.Length - 2) + ")"

        Return ExecuteSql(SQLcmd)
    End Function

    ''' <summary>
    ''' Parses a type name case-insensitively, so "string" gives STRING. A failed parse becomes an
    ''' ArgumentOutOfRangeException with a message naming the input.
    ''' </summary>
    Function StringToTypes(S As String) As frmPLU.Types
        Dim T As frmPLU.Types
        Try
            T = [Enum].Parse(GetType(frmPLU.Types), S, True)
        Catch ex As Exception
            Throw New ArgumentOutOfRangeException("", "ελέγξτε την τιμή του πεδίου > type > " + S)
        End Try
        ' Enum.Parse also accepts numeric text, so this check rejects a number that is not a
        ' defined member.
        If Not [Enum].IsDefined(GetType(frmPLU.Types), T) Then
            Throw New ArgumentOutOfRangeException("", "ελέγξτε την τιμή του πεδίου > " + S)
        End If
        Return T
    End Function

    ''' <summary>
    ''' Same as the single-argument overload, but the field name N is also put into both error
    ''' messages.
    ''' </summary>
    Function StringToTypes(N As String, S As String) As frmPLU.Types
        Dim T As frmPLU.Types
        Try
            T = [Enum].Parse(GetType(frmPLU.Types), S, True)
        Catch ex As Exception
            Throw New ArgumentOutOfRangeException("", $"ελέγξτε την τιμή του πεδίου {N} > type > {S}")
        End Try

        If Not [Enum].IsDefined(GetType(frmPLU.Types), T) Then
            Throw New ArgumentOutOfRangeException("", $"ελέγξτε την τιμή του πεδίου {N} > {S}")
        End If
        Return T
    End Function

    ''' <summary>
    ''' Gives the default text width of each type. FLAGS gives -1, and every type not listed, such
    ''' as BIT, DATETIME and ENUMS, gives 0.
    ''' </summary>
    Function DefaultToMaximumLength(T As frmPLU.Types) As Integer
        Select Case T
            Case frmPLU.Types.INTEGER
                Return 6
            Case frmPLU.Types.DATE6
                Return 6
            Case frmPLU.Types.DATE8
                Return 8
            Case frmPLU.Types.TIME
                Return 6
            Case frmPLU.Types.FLAGS
                Return -1
            Case frmPLU.Types.AMOUNT
                Return 12
            Case frmPLU.Types.QUANTITY
                Return 10
            Case frmPLU.Types.RATE
                Return 11
            Case frmPLU.Types.PERCENT
                Return 6
            Case frmPLU.Types.STRING
                Return MaxStringLength
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Creates the DB folder if needed and copies the DB.mdb template to DB\&lt;TableName&gt;.mdb.
    ''' An existing copy is kept, and File.Copy throws if the template is absent.
    ''' </summary>
    Public Sub CreateDatabase(TableName As String)
        If Not Directory.Exists(Application.StartupPath & "\" & "DB") Then
            Directory.CreateDirectory(Application.StartupPath & "\" & "DB")
        End If

        If Not File.Exists(Application.StartupPath & "\" & "DB\" & TableName & ".mdb") Then
            File.Copy(Application.StartupPath & "\" & "DB.mdb", Application.StartupPath & "\" & "DB\" & TableName & ".mdb")
        End If
    End Sub


    ''' <summary>
    ''' Runs one statement against a named database and reports any failure in a message box instead
    ''' of throwing. Replace changes every "\DB" in the connection string; for example a path ending
    ''' in "\DB.mdb" becomes "\DB\&lt;name&gt;.mdb", the file CreateDatabase copies.
    ''' </summary>
    Public Sub CreateTable(DatabaseName As String, Suffix As String)
        Dim MyConn As String = My.Settings.MyConn.Replace("\DB", "\DB\" & DatabaseName)
        Dim objConn As New OleDbConnection(MyConn)
        Try
            objConn.Open()
            ' The format string uses only argument {1}, so Suffix is the whole statement that
            ' runs.
            Using cmd As New OleDbCommand(String.Format("{1}", DatabaseName, Suffix), objConn) With {
                .CommandType = CommandType.Text
            }
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            objConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name found in SqlReservedWords in brackets, ignoring case, so "Date" becomes
    ''' "[Date]". Any other name is returned unchanged.
    ''' </summary>
    Function ReservedToNormal(S As String) As String
        For i As Integer = 0 To SqlReservedWords.Count - 1
            If S.ToLower = SqlReservedWords(i) Then
                Return String.Format("[{0}]", S)
            End If
        Next
        Return S
    End Function

    ''' <summary>
    ''' Strips every bracket, undoing ReservedToNormal.
    ''' </summary>
    Function NormalToReserved(S As String) As String
        Return S.Replace("[", "").Replace("]", "")
    End Function

    ''' <summary>
    ''' Maps a field type to an Access column type. len may be a range such as "1-20", and only the
    ''' text after the first '-' is kept, giving "20". The length is used only for FLAGS and STRING.
    ''' Types not listed return Nothing.
    ''' </summary>
    Function TypeToDbType(T As frmPLU.Types, len As String) As String
        If len.Contains("-") Then
            len = len.Substring(len.IndexOf("-") + 1, len.Length - 1 - len.IndexOf("-"))
        End If

        Select Case T
            Case frmPLU.Types.INTEGER
                Return "Number"
            Case frmPLU.Types.DATE6
                Return "TEXT(6)"
            Case frmPLU.Types.DATE8
                Return "TEXT(8)"
            Case frmPLU.Types.TIME
                Return "Number"
            Case frmPLU.Types.FLAGS
                Return String.Format("nvarchar({0})", len)
            Case frmPLU.Types.AMOUNT
                Return "DECIMAL(12, 2)"
            Case frmPLU.Types.QUANTITY
                Return "DECIMAL(10, 3)"
            Case frmPLU.Types.RATE
                Return "DECIMAL(11, 6)"
            Case frmPLU.Types.PERCENT
                Return "DECIMAL(6, 2)"
            Case frmPLU.Types.STRING
                Return String.Format("TEXT({0})", len)
            Case frmPLU.Types.BIT
                Return "YesNo"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Turns a value's text into the literal text placed in SQL. INTEGER goes through Val, which
    ''' reads the leading number, so "12abc" gives 12 and "" gives 0. STRING drops trailing spaces.
    ''' FLAGS and unlisted types give Nothing, which String.Format renders as empty.
    ''' </summary>
    Function ToDbType(T As frmPLU.Types, Value As String) As String
        Select Case T
            Case frmPLU.Types.INTEGER
                Return Val(Value)
            Case frmPLU.Types.DATE6
                Return Value
            Case frmPLU.Types.DATE8
                Return Value
            Case frmPLU.Types.TIME
                Return Value
            Case frmPLU.Types.FLAGS
                Return Nothing
            Case frmPLU.Types.AMOUNT
                Return Value
            Case frmPLU.Types.QUANTITY
                Return Value
            Case frmPLU.Types.RATE
                Return Value
            Case frmPLU.Types.PERCENT
                Return Value
            Case frmPLU.Types.STRING
                Return Value.TrimEnd
            Case frmPLU.Types.BIT
                Return Value
            Case frmPLU.Types.DATETIME
                Return Value
            Case frmPLU.Types.ENUMS
                ' For ENUMS, "yes" or "ye" gives "1" and "no" gives "0", ignoring case. Other
                ' two-character codes are kept, and longer text goes through Val.
                If Value.ToString.ToLower = "yes" Or Value.ToString.ToLower = "ye" Then
                    Return "1"
                ElseIf Value.ToString.ToLower = "no" Then
                    Return "0"
                Else
                    If Value.ToString.Length = 2 Then
                        Return Value
                    ElseIf Value.ToString.Length > 2 Then
                        Return Val(Value)
                    End If
                End If
            Case Else
                Return Nothing
        End Select
        ' Only ENUMS values shorter than two characters that are not "ye" or "no" reach this line,
        ' and they are returned as given.
        Return Value
    End Function

    ''' <summary>
    ''' Runs a non-query against the database named by My.Settings.LoadXml. It returns True on
    ''' success, or shows the error and returns False. The connection is closed in Finally either
    ''' way.
    ''' </summary>
    Public Function ExecuteSql(Command As String) As Boolean
        Dim MyConn As String = My.Settings.MyConn.Replace("\DB", "\DB\" & My.Settings.LoadXml)
        Dim objConn As New OleDbConnection(MyConn)
        Try
            objConn.Open()
            Using cmd As New OleDbCommand(Command, objConn) With {
                .CommandType = CommandType.Text
            }
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Finally
            objConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works like the other overload, but opens the database named by Initial.
    ''' </summary>
    Public Function ExecuteSql(Command As String, Initial As String) As Boolean
        Dim MyConn As String = My.Settings.MyConn.Replace("\DB", "\DB\" & Initial)
        Dim objConn As New OleDbConnection(MyConn)
        Try
            objConn.Open()
            Dim cmd As New OleDbCommand(Command, objConn) With {
                .CommandType = CommandType.Text
            }
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Finally
            objConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs a query on the LoadXml database and loads every row into a new DataTable. On failure it
    ''' shows the error and the function returns Nothing.
    ''' </summary>
    Public Function GetDataTable(CmdText As String, Table As String) As DataTable
        Try
            Dim MyConn As String = My.Settings.MyConn.Replace("\DB", "\DB\" & My.Settings.LoadXml)
            ' The connection is closed also when the query fails.
            Using objConn As New OleDbConnection(MyConn)
                Dim cmd As New OleDbCommand(CmdText, objConn)
                If objConn.State = ConnectionState.Closed Then
                    objConn.Open()
                End If
                Using dr As OleDbDataReader = cmd.ExecuteReader
                    Dim dt As New DataTable()
                    dt.Load(dr)
                    objConn.Close()
                    Return dt
                End Using
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, frmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Open windows are identified by title, so an existing child with the same title is brought to
    ''' front and XFrm is not shown. Otherwise XFrm becomes an MDI child of frmMain and gets the
    ''' title, with Xe stored in its Tag.
    ''' </summary>
    Public Sub AddMdiChild(Title As String, XFrm As XtraForm, Xe As String)
        Dim frm As New XtraForm
        Dim AlreadyOpen As Boolean = False
        For Each frm In frmMain.MdiChildren
            If frm.Text = Title Then
                AlreadyOpen = True
                frm.BringToFront()
                Exit For
            End If
        Next
        If Not AlreadyOpen Then
            frm = XFrm
            frm.Text = Title
            frm.MdiParent = frmMain
            frm.Tag = Xe
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' COUNT(PROFILE_ID) counts rows whose PROFILE_ID is not null. The query runs on the database
    ''' GetDataTable selects through My.Settings.LoadXml.
    ''' </summary>
    Function AtLeastOneProfileExists(Database As String, TableName As String) As Boolean
        Using dt As DataTable = GetDataTable(String.Format("SELECT COUNT(PROFILE_ID) AS Result FROM {1}", Database, TableName), Database)
            Return (Integer.Parse(dt.Rows(0)("Result")) > 0)
        End Using
    End Function

    ''' <summary>
    ''' Counts rows where ColumnName equals the value, with single quotes doubled, so A'B is sent as
    ''' 'A''B'.
    ''' </summary>
    Function ProfileExists(Database As String, TableName As String, ColumnName As String, ColumnValue As String) As Boolean
        Using dt As DataTable = GetDataTable(String.Format("SELECT COUNT(PROFILE_ID) AS Result FROM {1} WHERE {2}= '{3}'",
                                                           Database, TableName, ColumnName, Replace(ColumnValue, "'", "''")), Database)
            Return (Integer.Parse(dt.Rows(0)("Result")) > 0)
        End Using
    End Function

    ''' <summary>
    ''' An entry matches only when both TableName and Name are equal; duplicate entries still give
    ''' True.
    ''' </summary>
    Function RecordExists(MyD As MyDataSet, List As List(Of MyDataSet)) As Boolean
        Dim result = From _MyD As MyDataSet In List
                     Where _MyD.TableName = MyD.TableName And _MyD.Name = MyD.Name
                     Select _MyD
        Return result.Count > 0
    End Function

    ''' <summary>
    ''' Returns the number of rows with a non-null PROFILE_ID.
    ''' </summary>
    Function GetRowCount(Database As String, TableName As String) As Integer
        Using dt As DataTable = GetDataTable(String.Format("SELECT COUNT(PROFILE_ID) AS Result FROM {1}", Database, TableName), Database)
            Return Integer.Parse(dt.Rows(0)("Result"))
        End Using
    End Function

    ''' <summary>
    ''' With ZeroBased set, one is subtracted, so 5 rows give 4 and an empty table gives -1.
    ''' </summary>
    Function GetRowCount(Database As String, TableName As String, ZeroBased As Boolean) As Integer
        Using dt As DataTable = GetDataTable(String.Format("SELECT COUNT(PROFILE_ID) AS Result FROM {1}", Database, TableName), Database)
            Return IIf(ZeroBased, Integer.Parse(dt.Rows(0)("Result")) - 1, Integer.Parse(dt.Rows(0)("Result")))
        End Using
    End Function
End Module
