' Loads a delimited text file into a grid and lets the user map its columns onto the fields of a
' chosen table, then replaces that table's records for the current profile with the file's rows.
' ProcessIt rebuilds the grid and the mapping panel whenever the file, delimiter, encoding,
' heading option or table changes. The Import button starts the BackgroundWorker. DoWork checks
' for a profile, deletes the profile's records and calls DoInsert on the UI thread to turn the
' grid and the mapping into LIST. For each file line, LinqToMydataset then builds a cleaned field
' list headed by PROFILE_ID and passes it to Helper.InsertRecords. Caption, Dict, Group, TSql,
' SelectedTable and LIST carry state between these steps.
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns

Public Class frmImport
    ''' <summary>
    ''' Set in DoWork from the first attribute of Xe and passed to Helper.ExecuteSql and
    ''' Helper.InsertRecords.
    ''' </summary>
    Private UniqueID As String
    ''' <summary>
    ''' Replaced in each ProcessIt call for the current SelectedTable; its MyDataSetList supplies
    ''' the field descriptors used to build the mapping and to fill each MyDataSet.
    ''' </summary>
    Private TSql As New ToSql
    Private Xe As XElement = Nothing
    ''' <summary>
    ''' Cells of the file's first line, by column position; index j matches grid column "Column"
    ''' &amp; j.
    ''' </summary>
    Dim Caption As New List(Of String)
    ''' <summary>
    ''' The mapping group currently shown; DoInsert finds it again in LayoutControl2 by its Text.
    ''' </summary>
    Private Group As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' Maps a heading caption to its column index for GetIndex; two equal headings make Dict.Add
    ''' throw, which ProcessIt's handler reports.
    ''' </summary>
    Dim Dict As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Table key to display name; the combo shows only the names, and cmbLook_SelectedIndexChanged
    ''' maps the name back to the key.
    ''' </summary>
    Dim dic As New Dictionary(Of String, String)
    ''' <summary>
    ''' Empty until a table is picked, so ToSql is built with an empty name before then.
    ''' </summary>
    Dim SelectedTable As String = ""

    ''' <summary>
    ''' Filled by DoInsert on the UI thread and read by DoWork on the worker thread.
    ''' </summary>
    Private LIST As New List(Of MyDataSet)
    ''' <summary>
    ''' Double-quote character that replaces single quotes in imported values.
    ''' </summary>
    Private Q As Char = Chr(34)
    ''' <summary>
    ''' These delegates let EnDis and UpdateMaximum call themselves again on the control's own
    ''' thread through Invoke.
    ''' </summary>
    Private Delegate Sub SetProgressBarMax(ByVal text As String)
    Private Delegate Sub dlgSetProgressBarMax(ByVal text As String)
    Private Delegate Sub EnDisTheButton(ByVal btn As DevExpress.XtraEditors.SimpleButton, ByVal EnableIt As Boolean)

    Private Sub frmImport_Load(sender As Object, e As EventArgs) Handles Me.Load
        grpArxeio.Text = IIf(My.Settings.Greek, "Αρχείο", "File")
        grpEpiloges.Text = IIf(My.Settings.Greek, "Επιλογές", "Options")
        layXaraktiras.Text = IIf(My.Settings.Greek, "Χαρακτήρας διαχωρισμού", "Split character")
        layEncoding.Text = IIf(My.Settings.Greek, "Κωδικοποίηση αρχείου", "File encoding")
        layReplaceChar.Text = IIf(My.Settings.Greek, "Χαρακτήρας αντικατάστασης", "Replacement character")
        layFirstContains.Text = IIf(My.Settings.Greek, "Η πρώτη γραμμή περιέχει ονομασίες στηλών", "First row contains column headings")
        btnInsert.Text = IIf(My.Settings.Greek, "Εισαγωγή", "Import")
        LayoutControlItem4.Text = IIf(My.Settings.Greek, "Πίνακας", "Table")
        layChooseFile.Text = IIf(My.Settings.Greek, "Επιλογή αρχείου", "Select file")
        ' Cleared first so the Add calls below cannot hit an existing key.
        dic.Clear()
        dic.Add("PLU", IIf(My.Settings.Greek, "Είδη", "Items"))
        dic.Add("DEPARTMENT", IIf(My.Settings.Greek, "Τμήματα", "Departments"))
        dic.Add("CLERK", IIf(My.Settings.Greek, "Χειριστές", "Users"))
        dic.Add("CUSTOMERS", IIf(My.Settings.Greek, "Πελάτες", "Customers"))
        For Each pair In dic
            cmbLook.Properties.Items.Add(pair.Value)
        Next
    End Sub

    Private Sub cmbLook_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLook.SelectedIndexChanged
        ' Reverse lookup from the displayed name to the table key; the names are distinct, so at
        ' most one key matches, and FirstOrDefault gives Nothing if none does.
        SelectedTable = (From c In dic Where c.Value = cmbLook.EditValue Select c.Key).FirstOrDefault
        btnImport.Text = ""
        ProcessIt()
    End Sub

    ''' <summary>
    ''' Called from DoWork on the worker thread and from RunWorkerCompleted, so it marshals itself
    ''' to the UI thread when needed.
    ''' </summary>
    Public Sub EnDis(ByVal Component As DevExpress.XtraEditors.SimpleButton, ByVal EnableIt As Boolean)
        If Component.InvokeRequired Then
            Dim d As New EnDisTheButton(AddressOf EnDis)
            Component.Invoke(d, New Object() {Component, EnableIt})
        Else
            Component.Enabled = EnableIt
        End If
    End Sub
    ''' <summary>
    ''' The text is converted implicitly to the integer Maximum; callers pass an integer, e.g. 5
    ''' data rows plus a heading line give a row count of 6 and a maximum of 5.
    ''' </summary>
    Public Sub UpdateMaximum(ByVal text As String)
        If Progress.InvokeRequired Then
            Dim d As New dlgSetProgressBarMax(AddressOf UpdateMaximum)
            Progress.Invoke(d, New Object() {text})
        Else
            Progress.Properties.Maximum = text
        End If
    End Sub

    Private Sub btnImport_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnImport.ButtonClick
        ' Only the ellipsis button opens the dialog; other buttons of the editor do nothing here.
        If e.Button.Kind = ButtonPredefines.Ellipsis Then
            With Me.FileDlg
                .FileName = ""
                .Filter = "Csv files (*.csv)|*.csv|All files (*.*)|*.*"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End With
            Dim DlgBehaviour As DialogResult = FileDlg.ShowDialog

            ' On cancel the previously loaded file and mapping stay as they were.
            If Not (DlgBehaviour = Windows.Forms.DialogResult.OK) Then
                Exit Sub
            Else
                ProcessIt()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each option change re-reads and re-parses the whole file.
    ''' </summary>
    Private Sub chkOnomasies_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnomasies.CheckedChanged
        ProcessIt()
    End Sub

    Private Sub cmbComma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbComma.SelectedIndexChanged
        ProcessIt()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEncoding.SelectedIndexChanged
        ProcessIt()
    End Sub

    ''' <summary>
    ''' The first line always defines the columns, even when the heading option is off; the captions
    ''' are then the first row's values. Any exception ends in the message box below, possibly after
    ''' the grid was already replaced.
    ''' </summary>
    Private Sub ProcessIt()
        Try
            Caption.Clear()
            Dict.Clear()
            ' The path always comes from the dialog's last choice, so with no file chosen the
            ' method exits before touching the grid.
            btnImport.Text = FileDlg.FileName

            If String.IsNullOrEmpty(btnImport.Text) Then Exit Sub
            ' The encoding text is converted to the Integer code page parameter; text that is not
            ' a number throws and is reported below.
            Dim t As String = ReadFile(btnImport.Text, cmbEncoding.Text)
            ' Splits on LF only; each line's CR is removed later, so both CRLF and LF files parse.
            ' A trailing newline leaves a last empty element, which the loop skips.
            Dim strСтрок() As String = t.Split(ControlChars.Lf)
            Dim dt As New DataTable("gipap")
            ' CChar takes the first character of the delimiter text; empty text throws.
            Dim colo() As String = strСтрок(0).Split(CChar(cmbComma.Text))

            For i = 0 To colo.Length - 1
                ' ColumnName is positional, so headings that are blank or repeated still make
                ' valid grid columns; the caption keeps the heading text.
                Dim c As New DataColumn With {.Caption = colo(i).Replace(vbCr, "").Replace(Chr(10), "")}
                Caption.Add(c.Caption)
                c.ColumnName = "Column" & i
                dt.Columns.Add(c)
            Next

            For i = 0 To strСтрок.Length - 1
                If Not (strСтрок(i) = "") Then
                    Dim st As String = strСтрок(i).Replace(vbCr, "").Replace(Chr(10), "")
                    Dim vs() As String = st.Split(CChar(cmbComma.Text))
                    Dim row As DataRow = dt.NewRow

                    For k = 0 To vs.Length - 1
                        row(k) = vs(k)
                    Next

                    If chkOnomasies.Checked = True Then
                        If Not i = 0 Then
                            dt.Rows.Add(row)
                        End If
                    Else
                        dt.Rows.Add(row)
                    End If
                End If
            Next

            GridControl1.DataSource = dt
            Xe = Helper.MAINXML
            ' Rebuilt for the current table, so switching tables changes the field list below.
            TSql = New ToSql(Xe, SelectedTable)
            ' The old mapping is discarded, so any earlier column choices are lost on every
            ' rebuild.
            LayoutControl2.Clear()
            Group = New DevExpress.XtraLayout.LayoutControlGroup

            If My.Settings.Greek Then
                Group.Text = "Αντιστοίχιση πεδίων"
            Else
                Group.Text = "Fields mapping"
            End If

            ' Each field gets one layout item titled with its Caption; DoInsert and GetMyDataset
            ' match fields by that title.
            For i As Integer = 0 To TSql.MyDataSetList.Count - 1
                Select Case TSql.MyDataSetList.Item(i).Types
                    Case frmPLU.Types.BIT
                        Dim chk As New CheckEdit
                        chk.Text = TSql.MyDataSetList.Item(i).Caption
                        ' An empty default leaves the box unchecked; otherwise it is checked only
                        ' when the default is "1".
                        chk.Checked = IIf(TSql.MyDataSetList.Item(i).Default = "", False, TSql.MyDataSetList.Item(i).Default = "1")
                        Group.AddItem(TSql.MyDataSetList.Item(i).Caption, chk)
                    Case Else
                        Dim cmb As New ComboBoxEdit()
                        cmb.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
                        ' The blank first entry means "no column"; GetMyDataset then uses the
                        ' field's default value.
                        cmb.Properties.Items.Add("")

                        ' Caption(j) is read by grid column position, so the grid's columns must
                        ' match the file's columns in count and order.
                        For j As Integer = 0 To GridView1.Columns.Count - 1
                            cmb.Properties.Items.Add(Caption(j))
                            ' Dict is filled while building the first field that has a combo, so
                            ' each caption is added once.
                            If Dict.Count < GridView1.Columns.Count Then Dict.Add(Caption(j), j)
                        Next

                        ' A read-only field still shows its combo, but the user cannot change the
                        ' selection.
                        cmb.Properties.ReadOnly = TSql.MyDataSetList.Item(i).ReadOnly
                        Group.AddItem(TSql.MyDataSetList.Item(i).Caption, cmb)
                End Select
            Next

            LayoutControl2.AddGroup(Group)
        Catch ex As Exception
            ' Parsing and mapping failures of any kind end here with the exception's text.
            XtraMessageBox.Show("Το αρχείο δεν είναι έγκυρο." & ControlChars.NewLine & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory with the given code page.
    ''' </summary>
    Private Shared Function ReadFile(ByVal FullPath As String, ByVal CodePage As Integer) As String

        Using sr As New IO.StreamReader(FullPath, System.Text.Encoding.GetEncoding(CodePage))    ''windows-1253   
            ReadFile = sr.ReadToEnd
            sr.Close()
        End Using
    End Function

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ' A click while an import is running is ignored.
        If Me.BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Collects one MyDataSet per mapped field per grid row into LIST. RowNumber holds the row's line
    ''' in the file, and DoWork later regroups the entries by that number. This reads grid and editor
    ''' state, so it must run on the UI thread.
    ''' </summary>
    Private Sub DoInsert()
        LIST.Clear()

        For rowHandle As Integer = 0 To GridView1.RowCount - 1
            Dim sourceRow As DataRow = GridView1.GetDataRow(rowHandle)
            ' Entries are numbered by the file's line, so after a heading line the first row is 1.
            Dim line As Integer = rowHandle + If(chkOnomasies.Checked, 1, 0)

            ' Only the group titled like Group is read; its items are the mapped fields.
            For Each X As DevExpress.XtraLayout.BaseLayoutItem In LayoutControl2.Items
                If TypeOf X Is DevExpress.XtraLayout.LayoutControlGroup And X.Text = Group.Text Then
                    Dim lcg As DevExpress.XtraLayout.LayoutControlGroup = TryCast(X, DevExpress.XtraLayout.LayoutControlGroup)

                    For Each item As DevExpress.XtraLayout.LayoutControlItem In lcg.Items
                        ' A combo passes the selected heading caption, a check box passes "True"
                        ' or "False"; any other control ends the whole import with an exception.
                        If TypeOf item.Control Is DevExpress.XtraEditors.ComboBoxEdit Then
                            LIST.Add(GetMyDataset(sourceRow, item.Text, item.Control.Text, line))
                        ElseIf TypeOf item.Control Is DevExpress.XtraEditors.CheckEdit Then
                            Dim ch As DevExpress.XtraEditors.CheckEdit = item.Control
                            LIST.Add(GetMyDataset(sourceRow, item.Text, ch.Checked.ToString, line))
                        Else
                            Throw New Exception("DoInsert: Invalid control added")
                        End If
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Finds the descriptor whose Caption equals the layout title and copies its metadata. The
    ''' value is the check state, the default when no column is chosen, or else the row's cell. If
    ''' no caption matches, md keeps a Nothing Name, and LinqToMydataset drops it.
    ''' </summary>
    Private Function GetMyDataset(ByVal Row As DataRow, LayoutText As String, ControlText As String, ByVal RowNumber As Integer) As MyDataSet
        Dim md As New MyDataSet

        For k As Integer = 0 To TSql.MyDataSetList.Count - 1
            If LayoutText = TSql.MyDataSetList.Item(k).Caption Then
                md.TableName = SelectedTable
                md.AutoIncrement = TSql.MyDataSetList.Item(k).AutoIncrement
                md.Types = TSql.MyDataSetList.Item(k).Types
                md.Name = TSql.MyDataSetList.Item(k).Name
                md.Length = TSql.MyDataSetList.Item(k).Length
                md.MaxLength = TSql.MyDataSetList.Item(k).MaxLength
                md.AutoFill = TSql.MyDataSetList.Item(k).AutoFill
                md.Caption = LayoutText
                md.RowNumber = RowNumber

                ' Boolean.TryParse writes the parsed flag into success, and the second assignment
                ' keeps that flag, so "True" gives True.
                If (ControlText = "True") Or (ControlText = "False") Then
                    Dim success As Boolean = False
                    md.Value = Boolean.TryParse(ControlText, success)
                    md.Value = success
                ElseIf ControlText = "" Then
                    md.Value = TSql.MyDataSetList.Item(k).Default
                Else
                    ' For example, with Dict {"Code": 0, "Price": 1}, choosing "Price" reads
                    ' Row(1).
                    md.Value = Row(GetIndex(ControlText, Dict)).ToString
                End If
                Exit For
            End If
        Next

        Return md
    End Function

    ''' <summary>
    ''' Linear search by caption; a caption that is not found returns 0, the first column.
    ''' </summary>
    Private Shared Function GetIndex(SearchString As String, dict As Dictionary(Of String, Integer)) As Integer
        For Each kvp As KeyValuePair(Of String, Integer) In dict
            If SearchString = kvp.Key Then Return kvp.Value
        Next

        Return 0
    End Function


    ''' <summary>
    ''' Inserts each file line's field list in turn, as DoWork does. A failed insert asks the user
    ''' whether to stop: Yes returns, and any other answer moves on to the next line.
    ''' </summary>
    Private Sub ConstructSQL(ByVal TableName As String, ByVal DatasetList As List(Of MyDataSet), ByVal rowCnt As Integer)

        If chkOnomasies.Checked = True Then rowCnt += 1
        UpdateMaximum(rowCnt - 1)

        For rows As Integer = 0 To rowCnt - 1
            Dim MP As List(Of MyDataSet) = LinqToMydataset(DatasetList, rows)

            ' A list holding only the PROFILE_ID entry has no fields to insert, so it is skipped.
            If MP.Count > 1 Then
                If Helper.InsertRecords(UniqueID, SelectedTable, MP, True, True) = False Then
                    Dim msg As String

                    If My.Settings.Greek Then
                        msg = String.Format("Θα θέλατε να διακόψετε τη διαδικασία εισαγωγής των πληροφοριών{0}λόγω του σφάλματος που παρουσιάστηκε;", vbCrLf)
                    Else
                        msg = String.Format("Would you like to cancel the procedure of importing the items{0}due to the error found?", vbCrLf)
                    End If

                    Dim result As DialogResult = XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    Select Case result
                        Case Windows.Forms.DialogResult.Yes
                            Return
                        Case Windows.Forms.DialogResult.No
                            Continue For
                        Case Else
                            Continue For
                    End Select
                Else
                    BackgroundWorker1.ReportProgress(rows + 1)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks one file line's named entries and normalizes each value in a fixed order: decimal
    ''' comma, truncation, empty defaults, auto-increment, padding, character replacement, then enum
    ''' lookup. The projection takes the field's Length as MaxLength.
    ''' </summary>
    Private Function LinqToMydataset(ByVal DatasetList As List(Of MyDataSet), ByVal RowCount As Integer) As List(Of MyDataSet)
        Dim filteredDI = From c In DatasetList
                         Where c.RowNumber = RowCount And c.Name IsNot Nothing
                         Select c.Name, Type = c.Types, c.Value, MaxLength = c.Length, c.AutoIncrement, c.AutoFill
        Dim OriginalMyDataSet As New MyDataSet
        Dim MDAL As New List(Of MyDataSet)

        For Each dr In filteredDI
            OriginalMyDataSet = New MyDataSet
            OriginalMyDataSet.Name = dr.Name
            OriginalMyDataSet.Types = dr.Type

            If dr.Value IsNot Nothing Then
                ' Non-string values swap comma for dot, e.g. "12,50" becomes "12.50".
                If dr.Type = frmPLU.Types.STRING Then
                    OriginalMyDataSet.Value = dr.Value
                Else
                    OriginalMyDataSet.Value = dr.Value.Replace(",", ".")
                End If
            Else
                OriginalMyDataSet.Value = ""
            End If

            ' E.g. "ABCDEFG" with length 5 becomes "ABCDE"; a zero length leaves the value whole,
            ' and BIT values are never cut.
            If (OriginalMyDataSet.Value.Length > dr.MaxLength) And OriginalMyDataSet.Types <> frmPLU.Types.BIT Then
                If (OriginalMyDataSet.Value.Length > 0) And (dr.MaxLength > 0) Then
                    OriginalMyDataSet.Value = OriginalMyDataSet.Value.Substring(0, dr.MaxLength)
                Else
                    OriginalMyDataSet.Value = OriginalMyDataSet.Value
                End If
            End If

            ' Empty BIT values become False, and empty counting types become 0; RATE, PERCENT and
            ' STRING values stay empty.
            If OriginalMyDataSet.Value = "" Then
                Select Case OriginalMyDataSet.Types
                    Case frmPLU.Types.BIT
                        OriginalMyDataSet.Value = False
                    Case frmPLU.Types.INTEGER, frmPLU.Types.AMOUNT, frmPLU.Types.QUANTITY, frmPLU.Types.ENUMS
                        OriginalMyDataSet.Value = 0
                    Case frmPLU.Types.RATE, frmPLU.Types.PERCENT
                    Case frmPLU.Types.STRING
                End Select
            End If

            OriginalMyDataSet.AutoIncrement = dr.AutoIncrement

            If OriginalMyDataSet.AutoIncrement Then
                OriginalMyDataSet.Value = RowCount
            End If

            OriginalMyDataSet.AutoFill = dr.AutoFill

            ' Pads with spaces to the field length, e.g. "AB" with length 5 becomes "AB   ".
            If OriginalMyDataSet.AutoFill = True And OriginalMyDataSet.Value.Length < dr.MaxLength Then
                OriginalMyDataSet.Value = OriginalMyDataSet.Value.PadRight(dr.MaxLength)
            End If

            ' Runs after padding, so the length is kept when the replacement character is a single
            ' character.
            OriginalMyDataSet.Value = OriginalMyDataSet.Value.Replace("'", Q)
            OriginalMyDataSet.Value = OriginalMyDataSet.Value.Replace("/", cmbReplaceChar.Text)

            ' Enum values start at a fallback: 1 for DptCat in DEPARTMENT, 0 otherwise. The raw
            ' file value is then matched against the "c" attributes under the table's Enums in Xe,
            ' and a match takes the value of the attribute's parent element. srch(0) throws if the
            ' table has no element there.
            If OriginalMyDataSet.Types = frmPLU.Types.ENUMS Then
                If SelectedTable = "DEPARTMENT" And dr.Name = "DptCat" Then
                    OriginalMyDataSet.Value = 1
                Else
                    OriginalMyDataSet.Value = 0
                End If

                Dim srch = From d In Xe.Descendants("Group").Elements(SelectedTable) Select d.Descendants("Enums").Descendants.Attributes("c")

                For Each fv As XAttribute In srch(0)
                    If fv.Value = dr.Value Then
                        OriginalMyDataSet.Value = fv.Parent.Value
                        Exit For
                    End If
                Next
            End If

            MDAL.Add(OriginalMyDataSet)
        Next

        ' Put first, so every returned list has at least one entry, and a count above 1 means
        ' there are real fields.
        Dim mdp As New MyDataSet With {.Name = "PROFILE_ID", .Types = frmPLU.Types.INTEGER, .Length = Int32.MaxValue, .Value = Helper.PROFILE_ID}
        MDAL.Insert(0, mdp)
        Return MDAL
    End Function

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The profile is checked on the UI thread: there frmMain and the dialogs are the program's
        ' own, not new ones of the worker's thread. Without a profile nothing is deleted or inserted.
        Dim NoProfile As Boolean = False
        Me.InvokeSafe(Sub()
            ' A bar caption equal to the placeholder word means no profile is selected yet.
            If frmMain.barProfile.Caption = "Προφίλ" OrElse frmMain.barProfile.Caption = "Profile" Then
                If My.Settings.LoadXml = "" Then
                    If My.Settings.Greek Then
                        XtraMessageBox.Show("Παρακαλώ επιλέξτε πρώτα συσκευή", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        XtraMessageBox.Show("Please choose first a device", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    NoProfile = True
                    Exit Sub
                Else
                    If Helper.AtLeastOneProfileExists(My.Settings.LoadXml, "PROFILE") Then
                        If My.Settings.Greek Then
                            XtraMessageBox.Show("Παρακαλώ επιλέξτε Προφίλ", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            XtraMessageBox.Show("Please choose your profile", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        frmSelectProfile.ShowDialog()
                        ' The dialog's result is read back from the bar caption; if it is still
                        ' the placeholder, the import stops.
                        NoProfile = frmMain.barProfile.Caption = "Προφίλ" OrElse frmMain.barProfile.Caption = "Profile"
                    Else
                        If My.Settings.Greek Then
                            XtraMessageBox.Show(String.Format("Παρακαλώ επιλέξτε {0}Προφίλ{0} > {0}{1}{0}{2}για να δημιουργήσετε ένα νέο Προφίλ.", Helper.Quotes, frmMain.btnProfileEdit.Caption, vbCrLf), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            XtraMessageBox.Show(String.Format("Please choose {0}Profile{0} > {0}{1}{0}{2}to create a new profile.", Helper.Quotes, frmMain.btnProfileEdit.Caption, vbCrLf), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        NoProfile = True
                    End If

                End If
            End If
        End Sub)
        If NoProfile Then Exit Sub

        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim msg As String

        If My.Settings.Greek Then
            msg = String.Format("ΠΡΟΣΟΧΗ!{0}Η συγκεκριμένη επιλογή θα διαγράψει όλες τις τρέχουσες εγγραφές από τον πίνακα " & cmbLook.Text & ".{0}Θέλετε να συνεχίσετε;", vbCrLf)
        Else
            msg = String.Format("WARNING!{0}The specific option will erase all the current records from table " & cmbLook.Text & ".{0}Would you like to continue?", vbCrLf)
        End If

        ' No is the default button, so pressing Enter does not delete anything.
        Dim result As DialogResult = XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        Select Case result
            Case Windows.Forms.DialogResult.Yes
                EnDis(btnInsert, False)
                If Xe Is Nothing Then Xe = Helper.MAINXML
                ' Takes the root's first attribute value; with no attributes, First throws, and
                ' the error reaches RunWorkerCompleted.
                UniqueID = (From c In Xe.Attributes Select c.Value).First

                ' Deletes only the current profile's rows of the selected table, and inserts run
                ' only if this succeeds.
                If Helper.ExecuteSql(String.Format("DELETE FROM " & SelectedTable & " WHERE PROFILE_ID = " & Helper.PROFILE_ID & "", UniqueID)) Then
                    ' DoInsert reads grid and editor state, so it runs on the UI thread before the
                    ' insert loop uses LIST.
                    Me.InvokeSafe(Sub()
                                      DoInsert()
                                  End Sub)
                    Dim rowCount As Integer = GridView1.RowCount

                    If chkOnomasies.Checked = True Then rowCount += 1
                    UpdateMaximum(rowCount - 1)

                    For rows As Integer = 0 To rowCount - 1
                        Dim MP As List(Of MyDataSet) = LinqToMydataset(LIST, rows)

                        If MP.Count > 1 Then
                            If Helper.InsertRecords(UniqueID, SelectedTable, MP, True, True) = False Then
                                Dim msgx As String

                                If My.Settings.Greek Then
                                    msgx = String.Format("Θα θέλατε να διακόψετε τη διαδικασία εισαγωγής των πληροφοριών{0}λόγω του σφάλματος που παρουσιάστηκε;", vbCrLf)
                                Else
                                    msgx = String.Format("Would you like to cancel the procedure of importing the items{0}due to the error found?", vbCrLf)
                                End If

                                Dim result2 As DialogResult = XtraMessageBox.Show(msgx, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                                ' Yes leaves the loop, and the completion message is still shown;
                                ' No carries on with the next line.
                                Select Case result2
                                    Case Windows.Forms.DialogResult.Yes
                                        Exit For
                                    Case Windows.Forms.DialogResult.No
                                        Continue For
                                    Case Else
                                End Select
                            Else
                                ' The progress value is the number of file lines handled so far,
                                ' not a percentage.
                                worker.ReportProgress(rows + 1)
                            End If
                            worker.ReportProgress(rows + 1)
                        End If
                    Next

                    ' Shown after both a full run and a stop chosen by the user.
                    If My.Settings.Greek Then
                        XtraMessageBox.Show(String.Format("Η διαδικασία εισαγωγής των πληροφοριών ολοκληρώθηκε."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        XtraMessageBox.Show(String.Format("The import procedure is now complete."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            ' Declining the warning changes nothing, and the Import button stays enabled because
            ' EnDis was not called.
            Case Windows.Forms.DialogResult.No

        End Select
    End Sub

    ''' <summary>
    ''' Shows the reported line count as text in the progress editor.
    ''' </summary>
    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Progress.Text = e.ProgressPercentage.ToString
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Re-enables the button after every run. An exception from DoWork shows here as its
        ' innermost message.
        EnDis(btnInsert, True)
        If e.Error IsNot Nothing Then XtraMessageBox.Show(e.Error.GetBaseException.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub btnImport_EditValueChanged(sender As Object, e As EventArgs) Handles btnImport.EditValueChanged

    End Sub
End Class
