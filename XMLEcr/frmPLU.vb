' Shows one table of the chosen profile, named by the form's Tag, from a local OleDb database in a
' grid, and writes grid edits, new rows and deletes straight back to the database. Moves records
' between the grid and the register in both directions. On load, the table's XML element is
' matched against ToSql's field list to build Wire, which groups the fields in the order the
' register sends them. A download reads each record number from 1 to the table's max, parses the
' "/"-separated reply through Wire and FromWire, and replaces the profile's rows in one
' transaction. An upload turns each row back into a write request through ToWire, and Transfer
' sets frmMain.ENCODING to the table's code page only for the time of the exchange.
Imports DevExpress.XtraEditors.Repository
Imports System.Net.Http
Imports Newtonsoft.Json
Imports DevExpress.Utils
Imports System.Xml.Linq
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPLU
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grid1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnDownload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rdRowsAffected As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Progress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtDebug As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents listBx As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl3 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layDebug As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lblItem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' ToWire puts this department number into an INTEGER field of the PLU table whose name starts
    ''' with "dep" when its value is 0 and frmMain.T23Fix is set; it is shared, so every instance
    ''' uses the same number.
    ''' </summary>
    Public Shared T23FixDefaultDepartment As Integer = 1
    ''' <summary>
    ''' The profile's rows as FillGrid loaded them; the grid edits this table and WriteRecords reads
    ''' its rows.
    ''' </summary>
    Private Dt As DataTable
    ''' <summary>
    ''' The value of the first attribute of MAINXML, handed to UpdateRow and InsertRecords.
    ''' </summary>
    Private UniqueID As String = ""
    ''' <summary>
    ''' The table's name from the form's Tag, used as the XML element name, the SQL table name and
    ''' the prefix of the key column "{CustomTag}_ID".
    ''' </summary>
    Private CustomTag As String = ""
    Private Xe As XElement = Nothing
    ''' <summary>
    ''' Replaced in Load by one built from Xe and CustomTag; entry 0 of its MyDataSetList also
    ''' carries the table's settings (commands, sub-command, encoding, iFormat).
    ''' </summary>
    Private TSql As New ToSql
    Dim repository As DevExpress.XtraEditors.Repository.PersistentRepository
    Dim RowsEdited As New List(Of Integer)
    Dim Rs As New Rs232MAT
    Dim DoDownload As Boolean
    ''' <summary>
    ''' Counts the records ReadRecords leaves out because all their texts are empty.
    ''' </summary>
    Dim emptyBarcodeCounter As Integer = 0
    ''' <summary>
    ''' The record number that GoOn shows in its list entries: the loop counter during a download,
    ''' the first wire field during an upload.
    ''' </summary>
    Dim Number As Integer
    Dim ExCaption As String = ""
    ''' <summary>
    ''' One connection reused throughout: Open opens it when it is closed, and each caller closes it
    ''' after use.
    ''' </summary>
    Private myConn As OleDbConnection = New OleDbConnection
    Dim Cmd As OleDbCommand
    ''' <summary>
    ''' Set only while ReadRecords runs, so that every Exec during a download joins the same
    ''' transaction.
    ''' </summary>
    Private Trans As OleDbTransaction

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The field types a table element's children name in their type attribute.
    ''' </summary>
    Public Enum Types
        AMOUNT
        BIT
        DATE6
        DATE8
        DATETIME
        ENUMS
        FLAGS
        [INTEGER]
        PERCENT
        QUANTITY
        RATE
        [STRING]
        TIME
    End Enum

    ''' <summary>
    ''' The table's fields in the order the register sends them, one entry per child element of
    ''' the table: a flags field carries the BIT fields of its flags.
    ''' </summary>
    Private Wire As New List(Of (Flags As Boolean, Fields As List(Of MyDataSet)))
    ''' <summary>
    ''' Invariant culture, so that numbers go to and from the register with "." whatever the
    ''' machine's settings are.
    ''' </summary>
    Private Shared ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Private Sub frmPLU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Xe = MAINXML
        ' First throws if the root element has no attributes.
        UniqueID = Xe.Attributes.Select(Function(c) c.Value).First
        CustomTag = Me.Tag.ToString
        TSql = New ToSql(Xe, CustomTag)
        ' ReadXML adds the fields in the order of the children, a flags child adding one per flag.
        Dim i As Integer = 0
        ' The index i walks MyDataSetList in step with the children, so GetRange assumes the list
        ' holds the fields in child order; for example, children A (string), B (flags with 3
        ' flagged children) and C (integer) give Wire entries (False, [0]), (True, [1..3]) and
        ' (False, [4]).
        For Each T In Xe.Descendants(CustomTag).First.Elements.Where(Function(c) c.Name <> "Cmd")
            Dim Flags As Boolean = StringToTypes(T.Name.LocalName, T.@type) = Types.FLAGS
            ' A flags child takes as many list entries as it has descendants with attributes; any
            ' other child takes one entry.
            Dim n As Integer = If(Flags, T.Descendants.Count(Function(d) d.HasAttributes), 1)
            Wire.Add((Flags, TSql.MyDataSetList.GetRange(i, n)))
            i += n
        Next
        btnDownload.Text = IIf(My.Settings.Greek, "Λήψη από τη συσκευή", "Download from device")
        btnUpload.Text = IIf(My.Settings.Greek, "Αποστολή στη συσκευή", "Upload to device")
        rdRowsAffected.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(0, IIf(My.Settings.Greek, "Όλες οι εγγραφές", "All rows")))
        rdRowsAffected.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(1, IIf(My.Settings.Greek, "Μόνο οι εγγραφές που άλλαξαν", "Edited rows only")))
        ' Index 0 means every row; WriteRecords tests SelectedIndex = 0.
        rdRowsAffected.SelectedIndex = 0
        FillGrid()
    End Sub

    ''' <summary>Shows the chosen profile's rows with the fields' captions, editors and defaults.</summary>
    Private Sub FillGrid()
        ' A new table on each fill, so a reload drops any unsaved state in the grid together with
        ' the old rows.
        Dt = New DataTable
        Open()
        Cmd = New OleDbCommand(String.Format("SELECT * FROM {0} WHERE PROFILE_ID = ?", CustomTag), myConn)
        Cmd.Parameters.AddWithValue("PROFILE_ID", PROFILE_ID)
        Using dr = Cmd.ExecuteReader
            Dt.Load(dr)
        End Using
        myConn.Close()
        ' New grid rows default to the current profile.
        Dt.Columns("PROFILE_ID").DefaultValue = PROFILE_ID
        Grid1.DataSource = Dt
        GridView1.PopulateColumns()
        ' The first column is the one that RowsEdited and WriteRecords treat as the row's key.
        GridView1.Columns(0).Visible = False
        GridView1.Columns("PROFILE_ID").Visible = False
        For Each F In TSql.MyDataSetList
            ' Each field of the list is expected to exist as a column of the same name in the
            ' table.
            Dim Col = GridView1.Columns(F.Name)
            Col.Caption = F.Caption
            Col.Visible = Not F.Hidden
            Col.OptionsColumn.ReadOnly = F.ReadOnly
            ' Defaults are stored in grid form through FromWire; auto-increment fields get their
            ' number when the row is validated.
            If Not F.AutoIncrement Then Dt.Columns(F.Name).DefaultValue = FromWire(F, F.Default)
            Select Case F.Types
                Case Types.ENUMS
                    Col.ColumnEdit = New RepositoryItemLookUpEdit With {.DataSource = F.Enums, .DisplayMember = "Name", .ValueMember = "Value"}
                Case Types.STRING
                    Col.ColumnEdit = New RepositoryItemTextEdit With {.MaxLength = Limit(F)}
            End Select
        Next
        GridView1.BestFitColumns()
        ' RowsEdited holds the key (Tag_ID) of each row changed since the grid was filled.
        RowsEdited.Clear()
    End Sub

    Private Sub GridView1_InvalidRowException(sender As Object, e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridView1.InvalidRowException
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
        XtraMessageBox.Show(e.ErrorText, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' An existing row is written at once through UpdateRow. A new row gets its auto-increment
    ''' numbers and is inserted with PROFILE_ID first and every field as an invariant string, and
    ''' then it reads back its key.
    ''' </summary>
    Private Sub GridView1_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
        Dim drv As DataRowView = e.Row
        If Not e.Valid OrElse drv Is Nothing Then Exit Sub
        If Not drv.IsNew Then
            UpdateRow(UniqueID, CustomTag, GridView1, drv.Row)
            Exit Sub
        End If
        ' A new row takes the next record number.
        For Each F In TSql.MyDataSetList.Where(Function(x) x.AutoIncrement AndAlso IsDBNull(drv(x.Name)))
            ' MAX over the table; for example, a highest number of 41 gives 42, and an empty
            ' column (DBNull) gives 1.
            Dim Last = Dt.Compute(String.Format("MAX([{0}])", F.Name), "")
            drv(F.Name) = If(IsDBNull(Last), 1, Last + 1)
        Next
        Dim Lst As New List(Of MyDataSet) From {New MyDataSet With {.Name = "PROFILE_ID", .Types = Types.INTEGER, .Value = PROFILE_ID}}
        For Each F In TSql.MyDataSetList
            Lst.Add(New MyDataSet With {.Name = F.Name, .Types = F.Types, .Value = Convert.ToString(drv(F.Name), Inv)})
        Next
        If InsertRecords(UniqueID, CustomTag, Lst, False, False) Then
            Open()
            ' Takes the highest key in the table as the key of the row just inserted.
            drv(CustomTag & "_ID") = New OleDbCommand(String.Format("SELECT MAX({0}_ID) FROM {0}", CustomTag), myConn).ExecuteScalar
            myConn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Records each changed row's key once; a row whose key is still DBNull is not recorded.
    ''' </summary>
    Private Sub GridView1_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView1.RowUpdated
        Dim drv As DataRowView = e.Row
        If drv Is Nothing OrElse IsDBNull(drv(0)) Then Exit Sub
        If Not RowsEdited.Contains(drv(0)) Then RowsEdited.Add(drv(0))
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyData <> Keys.Delete Then Exit Sub
        ' Row handles are read before the rows leave the grid, because DeleteSelectedRows
        ' invalidates them.
        Dim Selection() As Integer = GridView1.GetSelectedRows
        If Selection.Length = 0 Then Exit Sub
        Dim WarningText As String = IIf(My.Settings.Greek, String.Format("Θέλετε να διαγράψετε {0} εγγραφή(ές);", Selection.Length), String.Format("Would you like to erase {0} record(s)?", Selection.Length))
        If XtraMessageBox.Show(WarningText, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' One connection for the whole loop; a selected row without a key, such as an unsaved new
        ' row, is removed from the grid only.
        Open()
        For Each H In Selection
            Dim ID = GridView1.GetRowCellValue(H, CustomTag & "_ID")
            If ID Is Nothing OrElse IsDBNull(ID) Then Continue For
            Exec(String.Format("DELETE FROM {0} WHERE {0}_ID = ?", CustomTag), ID)
            RowsEdited.Remove(ID)
        Next
        myConn.Close()
        GridView1.DeleteSelectedRows()
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Transfer(True)
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Transfer(False)
    End Sub

    ''' <summary>
    ''' Reads the table's records from the register, or sends the rows to it, through the chosen
    ''' connection in the table's code page, after the table's raw commands.
    ''' </summary>
    Private Sub Transfer(Download As Boolean)
        ' The three settings are checked with And, so the dialog opens only when all three are
        ' empty, and the transfer stops if they are all still empty after it.
        If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then
            DeviceNotFound()
            frmConnection.ShowDialog()
            If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then Exit Sub
        End If
        ' Only a serial connection is opened here; OpenPort returns -1 when it fails.
        If frmMain.CV = frmMain.ConnectVia.SerialPort AndAlso Rs.OpenPort(COMPORT, BAUD_RATE, IO.Ports.Handshake.None) = -1 Then
            DeviceNotFound()
            Exit Sub
        End If
        DoDownload = Download
        Dim F0 = TSql.MyDataSetList(0)
        ' The code page is saved here and restored in Finally, which also runs when a failed raw
        ' command makes the method exit early.
        Dim CodePage As Integer = frmMain.ENCODING
        frmMain.ENCODING = F0.Encoding
        btnDownload.Enabled = False
        btnUpload.Enabled = False
        txtDebug.Text = ""
        listBx.Items.Clear()
        Progress.Position = 0
        Number = 0
        Try
            ' The table's raw commands go before the records; on an error the user chooses whether
            ' to go on.
            If F0.RawCommand IsNot Nothing Then
                For Each R In F0.RawCommand
                    Dim Response As String = ""
                    Dim Code As Byte = Send(R, Response)
                    If Code <> 0 AndAlso Not GoOn(Code) Then Exit Sub
                Next
            End If
            If DoDownload Then ReadRecords() Else WriteRecords()
        Finally
            frmMain.ENCODING = CodePage
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
            btnDownload.Enabled = True
            btnUpload.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reads records 1 to the table's max into the profile's rows, replacing them in one
    ''' transaction; records whose texts are all empty hold nothing and are left out.
    ''' </summary>
    Private Sub ReadRecords()
        Dim Max As Integer = Val(Xe.Descendants(CustomTag).First.@max)
        ' Field names pass through ReservedToNormal to become column names.
        Dim Names = TSql.MyDataSetList.Select(Function(F) ReservedToNormal(F.Name)).ToList
        ' With fields A, B and C this builds "INSERT INTO T (PROFILE_ID, A, B, C) VALUES (?, ?, ?,
        ' ?)", one "?" per name plus one for PROFILE_ID.
        Dim Sql As String = String.Format("INSERT INTO {0} (PROFILE_ID, {1}) VALUES (?{2})", CustomTag, String.Join(", ", Names), String.Concat(Enumerable.Repeat(", ?", Names.Count)))
        Dim Count As Integer = 0
        emptyBarcodeCounter = 0
        Progress.Properties.Maximum = Max
        Open()
        Trans = myConn.BeginTransaction
        Try
            ' The profile's rows are deleted inside the transaction, so a rollback brings them
            ' back whole.
            Exec(String.Format("DELETE FROM {0} WHERE PROFILE_ID = ?", CustomTag), PROFILE_ID)
            For N As Integer = 1 To Max
                Number = N
                Dim Response As String = ""
                Dim Code As Byte = Send(Request(Command("r"), {N.ToString}), Response)
                ' Yes skips this record. No rolls the whole download back, leaves the old rows in
                ' place and shows no summary, and Finally still closes the connection.
                If Code <> 0 Then
                    If GoOn(Code) Then Continue For
                    Trans.Rollback()
                    Exit Sub
                End If
                ' The values start after the first two parts of the reply, or after the first
                ' three when the table has a sub-command.
                Dim P = Response.Split("/"c)
                Dim k As Integer = If(TSql.MyDataSetList(0).CmdSub = "", 2, 3)
                Dim Values As New List(Of Object) From {PROFILE_ID}
                For Each W In Wire
                    ' An excluded group takes no part of the reply and gives each of its fields
                    ' its default. Any other group consumes the next part. In a flags group each
                    ' field is True when its value's bits are set in the number; for example, "5"
                    ' with flag values 1, 2 and 4 gives True, False and True.
                    Dim S As String = If(W.Fields(0).Exclude, Nothing, P(k))
                    If S IsNot Nothing Then k += 1
                    For Each F In W.Fields
                        Values.Add(If(S Is Nothing, FromWire(F, F.Default), If(W.Flags, (CInt(Val(S)) And CInt(Val(F.Value))) <> 0, FromWire(F, S))))
                    Next
                Next
                ' Values has one entry per field in list order after PROFILE_ID, so j lines up
                ' with MyDataSetList. A table with no STRING fields has every record inserted.
                Dim Texts = Values.Skip(1).Where(Function(v, j) TSql.MyDataSetList(j).Types = Types.STRING).ToList
                If Texts.Count > 0 AndAlso Texts.All(Function(v) v = "") Then
                    emptyBarcodeCounter += 1
                Else
                    Exec(Sql, Values.ToArray)
                    Count += 1
                End If
                ShowProgress(N, Max)
            Next
            Trans.Commit()
        Catch ex As Exception
            ' Any exception undoes the delete and every insert made so far.
            Trans.Rollback()
            XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Trans = Nothing
            myConn.Close()
        End Try
        ' Reloading the grid also clears RowsEdited.
        FillGrid()
        XtraMessageBox.Show(IIf(My.Settings.Greek, String.Format("Η λήψη ολοκληρώθηκε: {0} εγγραφές, {1} κενές.", Count, emptyBarcodeCounter), String.Format("The download is complete: {0} records, {1} empty.", Count, emptyBarcodeCounter)), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Sends every row, or only the edited ones, to the register.</summary>
    Private Sub WriteRecords()
        ' A table whose first field has All set always sends every row.
        Dim All As Boolean = rdRowsAffected.SelectedIndex = 0 OrElse TSql.MyDataSetList(0).All
        ' Rows deleted in the grid are left out; a row with a DBNull key is looked up as 0.
        Dim Rows = Dt.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso (All OrElse RowsEdited.Contains(If(IsDBNull(r(0)), 0, r(0))))).ToList
        Progress.Properties.Maximum = Rows.Count
        For Each dr In Rows
            Dim Fields As New List(Of String)
            For Each W In Wire.Where(Function(x) Not x.Fields(0).Exclude)
                If W.Flags Then
                    ' The mirror of ReadRecords: the values of the set flags are added up, so
                    ' flags 1 and 4 set give "5".
                    Fields.Add(W.Fields.Where(Function(F) ToWire(F, dr(F.Name)) = "1").Sum(Function(F) CInt(Val(F.Value))).ToString(Inv))
                Else
                    Fields.Add(ToWire(W.Fields(0), dr(W.Fields(0).Name)))
                End If
            Next
            ' Request sends the first field as the record number, so the same value is used in
            ' error entries.
            Number = Val(Fields(0))
            Dim Response As String = ""
            Dim Code As Byte = Send(Request(Command("w"), Fields), Response)
            ' Yes goes on to the next row and leaves the failed row in RowsEdited; No stops
            ' without the summary.
            If Code <> 0 AndAlso Not GoOn(Code) Then Exit Sub
            ' Once a row is sent, "Edited rows only" leaves it out of the next upload.
            If Code = 0 AndAlso Not IsDBNull(dr(0)) Then RowsEdited.Remove(dr(0))
            ShowProgress(Rows.IndexOf(dr) + 1, Rows.Count)
        Next
        ' The count is the number of rows chosen, including any that failed and were skipped.
        XtraMessageBox.Show(IIf(My.Settings.Greek, String.Format("Η αποστολή ολοκληρώθηκε: {0} εγγραφές.", Rows.Count), String.Format("The upload is complete: {0} records.", Rows.Count)), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>The table's command of the kind cmdt names ("r" read, "w" write).</summary>
    Private Function Command(Kind As String) As String
        Dim F0 = TSql.MyDataSetList(0)
        ' Cmd and CmdType are parallel arrays; a Kind missing from CmdType gives index -1, and the
        ' lookup throws.
        Return F0.Cmd(Array.IndexOf(F0.CmdType, Kind))
    End Function

    ''' <summary>
    ''' The request of a command for a record: the command, the table's sub-command, the record
    ''' number (in iformat's form under a sub-command) and the other fields, joined with "/".
    ''' </summary>
    Private Function Request(Cmd As String, Fields As IList(Of String)) As String
        Dim F0 = TSql.MyDataSetList(0)
        Dim Parts As New List(Of String) From {Cmd}
        If F0.CmdSub <> "" Then Parts.Add(F0.CmdSub)
        ' With command "X", sub-command "S", iFormat "000" and fields {"7", "ABC"} the result is
        ' "X/S/007/ABC", with a trailing "/" added when AppendTailSlash is set; when iFormat is
        ' set, Fields(0) must convert with CInt.
        Parts.Add(If(F0.iFormat = "", Fields(0), CInt(Fields(0)).ToString(F0.iFormat)))
        Parts.AddRange(Fields.Skip(1))
        Return String.Join("/", Parts) & If(F0.AppendTailSlash, "/", "")
    End Function

    ''' <summary>The most characters of a field: maxlength, else the top of its length.</summary>
    Private Function Limit(F As MyDataSet) As Integer
        ' For example, a MaxLength of 0 with a Length of "1-20" gives 20.
        Return If(F.MaxLength > 0, F.MaxLength, CInt(Val(F.Length.Split("-"c).Last)))
    End Function

    ''' <summary>A field's value as the register sends it, made the grid's value.</summary>
    Private Function FromWire(F As MyDataSet, S As String) As Object
        Select Case F.Types
            Case Types.BIT
                ' Both "1" and "t" read as set.
                Return S = "1" OrElse S = "t"
            Case Types.STRING
                ' Turns the escape character back into "/", which the reply cannot carry because
                ' it separates the parts, and trims the padding that ToWire adds.
                Return If(F.EscapeCharacter = "", S, S.Replace(F.EscapeCharacter, "/")).TrimEnd
            Case Types.INTEGER, Types.TIME, Types.AMOUNT, Types.QUANTITY, Types.RATE, Types.PERCENT
                ' Val reads "." as the decimal point whatever the culture, so "12.50" gives 12.5.
                Return Val(S)
            Case Types.ENUMS
                ' A machine-aligned reply is a place in the list, so "2" gives the third entry's
                ' Value; an empty reply stays empty.
                Return If(F.MachineAligned AndAlso S <> "", F.Enums(CInt(S)).Value, S)
            Case Else
                Return S
        End Select
    End Function

    ''' <summary>
    ''' A grid value as the register takes it: texts cut to their limit, padded when fixed or
    ''' autofill and with "/" as the escape character; numbers with "." and their decimals, led by
    ''' zeros to their length when fixed; an empty value takes the field's default.
    ''' </summary>
    Private Function ToWire(F As MyDataSet, V As Object) As String
        ' DBNull falls back to the field's default; a Boolean converts to "True" or "False".
        Dim S As String = If(IsDBNull(V), F.Default, Convert.ToString(V, Inv))
        Dim Len As Integer = Limit(F)
        Select Case F.Types
            Case Types.STRING
                S = S.TrimEnd
                ' For example, with a limit of 4, "ABCDEF" becomes "ABCD"; the escape character
                ' replaces "/" only after cutting and padding.
                If Len > 0 AndAlso S.Length > Len Then S = S.Substring(0, Len)
                If F.FixedLength OrElse F.AutoFill Then S = S.PadRight(Len)
                Return If(F.EscapeCharacter = "", S, S.Replace("/", F.EscapeCharacter))
            Case Types.BIT
                Return If(S = "True" OrElse S = "1", "1", "0")
            Case Types.ENUMS
                ' A machine-aligned choice goes as its place in the list, counted from 0.
                Return If(F.MachineAligned, F.Enums.FindIndex(Function(x) x.Value = S).ToString(Inv), S)
            Case Types.INTEGER
                ' T23Fix: the older firmware takes no item without a department.
                If frmMain.T23Fix AndAlso CustomTag = "PLU" AndAlso F.Name.ToLower.StartsWith("dep") AndAlso Val(S) = 0 Then S = T23FixDefaultDepartment
                ' CLng rounds to the nearest whole number, with halves going to the even one, so
                ' "12.7" gives "13" and "12.5" gives "12".
                S = CLng(Val(S)).ToString(Inv)
            Case Types.AMOUNT, Types.PERCENT
                ' For example, "3.5" gives "3.50"; QUANTITY and RATE below use three and six
                ' decimals.
                S = Val(S).ToString("0.00", Inv)
            Case Types.QUANTITY
                S = Val(S).ToString("0.000", Inv)
            Case Types.RATE
                S = Val(S).ToString("0.000000", Inv)
        End Select
        ' Strings, bits and enums have already returned, so this padding reaches only numbers and
        ' the types left unchanged; for example, a fixed length of 6 turns "3.50" into "003.50".
        Return If(F.FixedLength, S.PadLeft(Len, "0"c), S)
    End Function

    ''' <summary>Sends one request through the chosen connection; the exchange shows in txtDebug.</summary>
    Private Function Send(Request As String, ByRef Response As String) As Byte
        ' Code 0 means success; the serial path returns the code, and the Ethernet paths fill it
        ' ByRef.
        Dim Code As Byte
        Select Case frmMain.CV
            Case frmMain.ConnectVia.SerialPort
                Code = Rs.Command_Request(Request, Response)
            Case frmMain.ConnectVia.EthernetTCP, frmMain.ConnectVia.EthernetTCPCloud
                Response = frmMain.ethTCP.GetEthernetResponse(Request, Code)
            Case frmMain.ConnectVia.EthernetUDP
                Response = frmMain.ethUDP.UDP_request(Request, Code)
        End Select
        ' No reply at all is the register not answering.
        If Code = 0 AndAlso Not Response.Contains("/") Then Code = Rs232MAT.NoAnswer
        ' Each exchange is appended, so txtDebug keeps the whole transfer until Transfer clears
        ' it.
        txtDebug.Text &= String.Format("> {0}{2}< {1}{2}", Request, Response, vbCrLf)
        Return Code
    End Function

    ''' <summary>Lists a register error for the current record and asks whether to go on.</summary>
    Private Function GoOn(Code As Byte) As Boolean
        Dim Found As String = GetErrorFoundByLanguage(ErrCodeToString(Code))
        ' Gives entries such as "12: {3} text", one for each record that failed.
        listBx.Items.Add(String.Format("{0}: {{{1}}} {2}", Number, Code, Found))
        Dim Msg As String = If(My.Settings.Greek, "Παρουσιάστηκε το ακόλουθο σφάλμα:", "The following error occured:") & vbNewLine & "{" & Code & "} " & Found & vbNewLine & vbNewLine &
            If(My.Settings.Greek, "Θέλετε να συνεχίσετε τη τρέχουσα διαδικασία;", "Would you like to continue the current procedure?")
        ' No is the default button, so Enter stops the procedure.
        Return XtraMessageBox.Show(Msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function

    Private Sub ShowProgress(N As Integer, Max As Integer)
        Progress.Position = N
        lblItem.Text = String.Format("{0} {1} / {2}", Me.Text, N, Max)
        ' The loops run on the UI thread; DoEvents lets the form repaint between records, and
        ' Transfer keeps both buttons disabled meanwhile.
        Application.DoEvents()
    End Sub

    Private Sub DeviceNotFound()
        XtraMessageBox.Show(IIf(My.Settings.Greek, "Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", "The device was not found. Please check the connection settings."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>Opens myConn on the device's database when it is closed.</summary>
    Private Sub Open()
        ' Leaves an open connection alone, so calls during the delete loop or a download's
        ' transaction keep the same connection.
        If myConn.State <> ConnectionState.Closed Then Exit Sub
        ' The LoadXml setting is added as a folder under "\DB" in the configured connection
        ' string.
        myConn.ConnectionString = My.Settings.MyConn.Replace("\DB", "\DB\" & My.Settings.LoadXml)
        myConn.Open()
    End Sub

    ''' <summary>Runs one statement on myConn, in Trans while a download writes, its values as parameters.</summary>
    Private Sub Exec(Sql As String, ParamArray Values() As Object)
        ' Trans is Nothing outside a download, so statements then run on their own.
        Cmd = New OleDbCommand(Sql, myConn, Trans)
        For Each V In Values
            ' OleDb binds "?" by position, so the values must follow the order of the
            ' placeholders.
            Cmd.Parameters.AddWithValue("?", V)
        Next
        Cmd.ExecuteNonQuery()
    End Sub
End Class
