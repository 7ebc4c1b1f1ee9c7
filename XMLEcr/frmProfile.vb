' Shows the rows of one database table, named by the form's Tag, in an editable DevExpress grid
' and writes changes back through shared data helpers. On load, the first attribute value of
' MAINXML becomes UniqueID, which is passed to every data call here. Delete asks for confirmation
' and refuses while the default or active profile is involved. It then deletes each selected
' record by its Tag_ID value before removing the rows from the grid. Row validation checks profile
' names, inserts new rows column by column and sends existing rows to UpdateRow, and
' InvalidRowException shows any validation error.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns

Public Class frmProfile

    ''' <summary>
    ''' Table loaded by FillGrid and bound as the grid's data source.
    ''' </summary>
    Private Dt As DataTable
    Private Xe As XElement = Nothing
    ''' <summary>
    ''' Value of the first attribute of MAINXML, set on load and passed as the first argument of
    ''' every data call in this form.
    ''' </summary>
    Private UniqueID As String = ""
    Private CustomTag As String = ""
    ''' <summary>
    ''' Row handles recorded by RowUpdated; Delete removes the handles of rows it deletes, and a
    ''' handle is never added twice.
    ''' </summary>
    Private RowsEdited As New List(Of Integer)

    Private Sub frmProfil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Xe = MAINXML
        ' First throws if MAINXML has no attributes, so the form needs at least one.
        UniqueID = Xe.Attributes.Select(Function(c) c.Value).First
        FillGrid()
        ' Hides the first column before fitting widths, so BestFitColumns only sizes the visible
        ' columns.
        GridView1.Columns(0).Visible = False
        GridView1.BestFitColumns()
        ' The handler is bound to MyBase.Load, so sender is this form and the value is the same
        ' Tag used as the table name.
        CustomTag = sender.tag.ToString
    End Sub
    Private Sub FillGrid()
        ' Only placeholder {1}, the Tag, reaches the SQL: Tag PROFILE gives SELECT * FROM PROFILE.
        ' UniqueID goes in separately as the second argument.
        Dt = GetDataTable(String.Format("SELECT * FROM {1}", UniqueID, Me.Tag), UniqueID)
        Grid1.DataSource = Dt
        GridView1.RefreshData()
    End Sub

    Private Sub GridView1_InvalidRowException(sender As Object, e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridView1.InvalidRowException
        ' NoAction stops the grid's own dialog and keeps the row in edit mode, so the message
        ' below is the only one shown.
        e.ExceptionMode = ExceptionMode.NoAction
        XtraMessageBox.Show(e.ErrorText, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Private Sub GridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Dim dr As DataRow

        If e.KeyData = Keys.Delete Then
            Dim WarningText As String = ""
            WarningText = CStr(IIf(My.Settings.Greek, "Θέλετε να διαγράψετε τη συγκεκριμένη εγγραφή;", "Would you like to erase the specific record?"))
            ' With several rows selected, the single-record question is replaced by one quoting
            ' the count, e.g. "You have selected 3 records."
            If GridView1.SelectedRowsCount > 1 Then
                If My.Settings.Greek Then
                    WarningText = String.Format("Έχετε επιλέξει {0} εγγραφές.{1}Θέλετε να τις διαγράψετε;", GridView1.SelectedRowsCount, vbNewLine)
                Else
                    WarningText = String.Format("You have selected {0} records.{1}Would you like to erase them?", GridView1.SelectedRowsCount, vbNewLine)
                End If
            End If
            Dim dresult As DialogResult
            ' Button2 (No) is the default, so pressing Enter cancels the deletion.
            dresult = XtraMessageBox.Show(WarningText, Me.Text, MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If dresult <> Windows.Forms.DialogResult.Yes Then

                Exit Sub
            End If

            ' While the main form shows the default profile, nothing may be deleted, whichever
            ' rows are selected.
            If frmMain.barProfile.Caption = DefaultPROFILE Then
                If My.Settings.Greek Then
                    XtraMessageBox.Show("Το συγκεκριμένο προφίλ είναι κλειδωμένο και δεν μπορεί να αφαιρεθεί", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    XtraMessageBox.Show("The specific profile is locked and cannot be removed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

                Exit Sub
            End If
            ' If any cell of a selected row equals the active profile's caption, the whole
            ' deletion is cancelled. The new-item row has no data row and is passed over.
            For Each Handle As Integer In GridView1.GetSelectedRows
                dr = GridView1.GetDataRow(Handle)
                If dr Is Nothing Then Continue For
                For i As Integer = 0 To dr.ItemArray.Length - 1
                    If frmMain.barProfile.Caption = dr.Item(i).ToString Then
                        If My.Settings.Greek Then
                            XtraMessageBox.Show("Το συγκεκριμένο προφίλ είναι ενεργό και δεν μπορεί να αφαιρεθεί", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            XtraMessageBox.Show("The specific profile is active and cannot be removed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        End If
                        Exit Sub
                    End If
                Next
            Next
            ' IDs are read and deleted in the database before DeleteSelectedRows, because the
            ' handles no longer point at those rows once the grid removes them.
            Dim selection() As Integer = GridView1.GetSelectedRows
            For i As Integer = 0 To selection.Length - 1
                Dim ID As Integer = CInt(GridView1.GetRowCellValue(selection(i), Me.Tag & "_ID"))
                ' Each row gets its own statement, e.g. DELETE FROM PROFILE WHERE PROFILE_ID=7 for
                ' Tag PROFILE and ID 7.
                ExecuteSql(String.Format("DELETE FROM {1} WHERE {1}_ID={2}", UniqueID, Me.Tag, ID))
                If RowsEdited.Contains(selection(i)) Then RowsEdited.Remove(selection(i))
            Next

            GridView1.DeleteSelectedRows()
            GridView1.LayoutChanged()
        End If
    End Sub
    Private Sub GridView1_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView1.RowUpdated
        ' A non-negative handle is a data row and is stored as is. A negative one, from the
        ' new-item row, is stored as RowCount - 2, e.g. 4 when RowCount is 6.
        If e.RowHandle >= 0 Then
            If Not RowsEdited.Contains(e.RowHandle) Then RowsEdited.Add(e.RowHandle)
        Else
            If Not RowsEdited.Contains(GridView1.RowCount - 2) Then RowsEdited.Add(GridView1.RowCount - 2)
        End If
    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
        Dim dr As DataRow
        ' The data row comes from the focused handle, while IsNew comes from e.Row.
        dr = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        Dim drv As DataRowView = e.Row
        ' A row the grid already marked invalid is neither checked nor saved.
        If Not e.Valid Then Exit Sub
        Dim col As New GridColumn
        Select Case drv.IsNew
            Case True
                ' The name checks run only at a column named PROFILE_ID and read the row's second
                ' field. The first failure sets ErrorText and leaves, so InvalidRowException shows
                ' it.
                For Each col In GridView1.Columns
                    If col.FieldName = "PROFILE_ID" Then
                        ' The name is uppercased before comparing, so letter case does not bypass
                        ' the reserved-name check.
                        If dr.ItemArray(1).ToString.ToUpper = DefaultPROFILE Then
                            e.Valid = False
                            If My.Settings.Greek Then
                                e.ErrorText = String.Format("Παρακαλώ επιλέξτε διαφορετική ονομασία για το προφίλ.{0}Η λέξη {1}{2}{1} είναι δεσμευμένη.", vbNewLine, Quotes, DefaultPROFILE)
                            Else
                                e.ErrorText = String.Format("Please type a different profile name.{0}The keyword {1}{2}{1} is reserved.", vbNewLine, Quotes, DefaultPROFILE)
                            End If

                            Exit Sub
                        End If
                        ' ProfileExists looks the name up in the ProfileName column of the PROFILE
                        ' table.
                        If ProfileExists(UniqueID, "PROFILE", "ProfileName", dr.ItemArray(1)) Then
                            e.Valid = False
                            If My.Settings.Greek Then
                                e.ErrorText = String.Format("Παρακαλώ επιλέξτε διαφορετική ονομασία για το προφίλ.{0}Η λέξη {1}{2}{1} υπάρχει ήδη στη λίστα.", vbNewLine, Quotes, dr.ItemArray(1))
                            Else
                                e.ErrorText = String.Format("Please type a different profile name.{0}The keyword {1}{2}{1} already exists in the list.", vbNewLine, Quotes, dr.ItemArray(1))
                            End If

                            Exit Sub
                        End If
                        ' A blank name is only reached after the reserved and existing-name checks
                        ' have passed.
                        If Trim(dr.ItemArray(1).ToString) = "" Then
                            e.Valid = False
                            If My.Settings.Greek Then
                                e.ErrorText = "Παρακαλώ επιλέξτε έγκυρη ονομασία για το προφίλ."
                            Else
                                e.ErrorText = "Please type a valid profile name."
                            End If
                            Exit Sub
                        End If
                    End If
                    ' Every column except Tag_ID is written by its own InsertRecords call with a
                    ' one-item list, typed as STRING, with the value picked by ColumnHandle.
                    Dim ds As New MyDataSet() With {.Name = col.FieldName}
                    If ds.Name <> Me.Tag & "_ID" Then
                        ds.Value = dr.ItemArray(col.ColumnHandle)
                        ds.Types = frmPLU.Types.STRING
                        Dim lst As New List(Of MyDataSet)
                        lst.Add(ds)
                        InsertRecords(UniqueID, Me.Tag, lst, False, False)
                    End If
                Next
            Case False
                ' Existing rows go to UpdateRow with the grid and the focused data row.
                UpdateRow(UniqueID, Me.Tag, GridView1, dr)
        End Select
    End Sub

End Class
