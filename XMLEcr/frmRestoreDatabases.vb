Imports System.IO

Public Class frmRestoreDatabases


	''' <summary>
	''' Holds one backup's device name and its date text, both taken from the backup file's name by
	''' GetValues.
	''' </summary>
	Public Structure Database
		Dim DatabaseName As String
		Dim DateCreated As String
	End Structure

	''' <summary>
	''' Builds the table, fills it from the backup folder, binds it to the grid and then groups the
	''' grid; SortGrid must follow binding because it looks up a bound column.
	''' </summary>
	Private Sub frmRestoreDatabases_Load(sender As Object, e As EventArgs) Handles Me.Load
		Me.Text = If(My.Settings.Greek, "Επαναφορά", "Restore")
		btnRestore.Text = Me.Text
		Using dt As DataTable = CreateDataTable()
			Databind(dt)
			gridRestore.DataSource = dt
			SortGrid()
		End Using
	End Sub

	Private Sub Databind(Dt As DataTable)
		Dim Databases As New List(Of Database)
		Databases = GetValues()

		For Each dbase As Database In Databases
			' Values go by position, so their order must match the columns made in
			' CreateDataTable; every backup starts unchecked.
			Dt.Rows.Add(dbase.DatabaseName, dbase.DateCreated, False)
		Next
	End Sub

	Private Sub SortGrid()
		' BeginSort and EndSort pair up around the grouping changes, and the Finally makes EndSort
		' run even when the column lookup throws.
		With GridView1
			.BeginSort()
			Try
				.ClearGrouping()
				' Grouping finds the column by its name "Device", not its caption, so the Greek
				' caption does not affect it.
				.Columns("Device").GroupIndex = 0
				GridView1.OptionsView.ShowGroupPanel = False
				GridView1.OptionsView.ShowIndicator = False
			Finally
				.EndSort()
			End Try
		End With
	End Sub

	''' <summary>
	''' Column names stay fixed because Select and the grouping use them, while only captions follow
	''' the language setting.
	''' </summary>
	Private Function CreateDataTable() As DataTable
		Dim dt As New DataTable
		dt.Columns.Add("Device", GetType(String))
		If My.Settings.Greek Then
			dt.Columns(0).Caption = "Συσκευή"
		Else
			dt.Columns(0).Caption = "Device"
		End If
		dt.Columns.Add("Date", GetType(String))
		If My.Settings.Greek Then
			dt.Columns(1).Caption = "Ημερομηνία"
		Else
			dt.Columns(1).Caption = "Date"
		End If
		dt.Columns.Add("Restore", GetType(Boolean))
		Return dt
	End Function

	Private Function GetValues() As List(Of Database)
		Dim values() As String = Nothing

        Dim databases As New List(Of Database)

        Dim BackupDir As String = My.Settings.BackupDirectory
        Dim MyFiles() As String = IO.Directory.GetFiles(BackupDir, "*.bak")
        Dim f As Integer
        For f = 0 To MyFiles.Count - 1

            Dim FI As New FileInfo(MyFiles(f))
            values = FI.Name.Split("@")
            ' A .bak file not named <device>@<date> is no backup of this program.
            If values.Length < 2 Then Continue For

            Dim dbase As Database = Nothing
            dbase.DatabaseName = values(0)
            dbase.DateCreated = values(1).Replace(FI.Extension, "").Replace("_", "/")
            databases.Add(dbase)
        Next
        Return databases
    End Function

    ''' <summary>
    ''' Each checked backup is copied over its device's database.
    ''' </summary>
    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        ' Commits a checkbox edit still open in the grid, so Select sees the latest ticks.
        GridView1.PostEditor()
        GridView1.UpdateCurrentRow()
        Dim rows = CType(gridRestore.DataSource, DataTable).Select("Restore = True")
        If rows.Length = 0 Then
            XtraMessageBox.Show(If(My.Settings.Greek, "Παρακαλώ επιλέξτε αντίγραφο", "Please choose a backup"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Button2 makes No the default, so pressing Enter does not overwrite anything.
        If XtraMessageBox.Show(If(My.Settings.Greek, "Οι τρέχουσες εγγραφές των συσκευών θα αντικατασταθούν. Θέλετε να συνεχίσετε;", "The devices' current records will be replaced. Would you like to continue?"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            For Each row In rows
                ' Rebuilds the backup name by turning "/" back into "_" (reversing GetValues) and
                ' overwrites DB\<device>.mdb; a failed copy ends the loop, but files copied before
                ' it stay replaced.
                File.Copy(Path.Combine(My.Settings.BackupDirectory, row("Device") & "@" & row("Date").Replace("/", "_") & ".bak"), Application.StartupPath & "\DB\" & row("Device") & ".mdb", True)
            Next
            XtraMessageBox.Show(If(My.Settings.Greek, "Η επαναφορά ολοκληρώθηκε με επιτυχία.", "The restore was completed successfully."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
