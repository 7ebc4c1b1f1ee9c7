// Stand-in for the DevExpress WinForms suite, which no registry serves: the grid. A GridControl
// shows its DataSource in a DataGridView; its GridView gives the focus, selection, row, validation
// and export calls the program makes. Excel files are written through NPOI.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        object dataSource;
        BaseView mainView;
        internal readonly DataGridView Table = new DataGridView
        {
            Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false, AutoGenerateColumns = false,
            SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, RowHeadersWidth = 24,
        };
        public GridControl() { Controls.Add(Table); }
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) value.GridControl = this; } }
        /// <summary>
        /// FocusedView always returns the main view in this stub, whereas DevExpress returns
        /// whichever view has focus, which can be a detail view.
        /// </summary>
        public BaseView FocusedView => mainView;
        public List<BaseView> ViewCollection { get; } = new List<BaseView>();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public object DataSource { get => dataSource; set { dataSource = value; (mainView as GridView)?.Bind(); } }
        public void BeginInit() { }
        public void EndInit() { (mainView as GridView)?.Bind(); }
        public void RefreshDataSource() => (mainView as GridView)?.Bind();
        public void ShowPrintPreview() => (mainView as GridView)?.ShowPrintPreview();
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public class OptionsColumn { public bool ReadOnly { get; set; } public bool AllowEdit { get; set; } = true; }

    public class GridColumn : Component
    {
        string caption; bool visible = true; int width = 75;
        internal GridView View;
        public string Name { get; set; }
        public string FieldName { get; set; }
        public string Caption { get => caption; set { caption = value; View?.Bind(); } }
        public bool Visible { get => visible; set { visible = value; View?.Bind(); } }
        /// <summary>
        /// VisibleIndex is stored but Bind ignores it, so only Visible hides a column and columns
        /// keep their collection order. In DevExpress, VisibleIndex sets the display order, and -1
        /// hides the column.
        /// </summary>
        public int VisibleIndex { get; set; } = -1;
        public int Width { get => width; set { width = value; View?.Bind(); } }
        /// <summary>
        /// GroupIndex never groups rows here. EndSort only sorts the table's default view by the
        /// first grouped column. DevExpress draws group rows.
        /// </summary>
        public int GroupIndex { get; set; } = -1;
        public int ColumnHandle => View == null ? -1 : View.Columns.IndexOf(this);
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public RepositoryItem ColumnEdit { get; set; }
        public int MaxLength { get; set; }
        public override string ToString() => caption ?? FieldName;
    }

    public class GridColumnCollection : ItemList<GridColumn>
    {
        public GridColumn this[string fieldName] => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByFieldName(string fieldName) => this[fieldName];
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Caption = fieldName, Name = "col" + fieldName }; Add(c); return c; }
        public GridColumn AddVisible(string fieldName, string caption) { var c = AddField(fieldName); c.Caption = caption; c.VisibleIndex = Count - 1; return c; }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public class BaseView : Component, ISupportInitialize
    {
        public string Name { get; set; }
        /// <summary>
        /// On the base view the export methods write nothing, so only a GridView produces a file.
        /// DevExpress exports from any view.
        /// </summary>
        public virtual void ExportToXls(string path) { }
        public virtual void ExportToXlsx(string path) { }
        public virtual void ExportToPdf(string path) { }
        public virtual void ExportToText(string path) { }
        public virtual void ExportToCsv(string path, DevExpress.XtraPrinting.CsvExportOptions options) { }
        public virtual void ExportToRtf(string path) { }
        public virtual void ExportToHtml(string path) { }
        public virtual GridControl GridControl { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class ColumnView : BaseView { }

    public class RowObjectEventArgs : EventArgs
    {
        public RowObjectEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }
    public delegate void RowObjectEventHandler(object sender, RowObjectEventArgs e);

    public class ValidateRowEventArgs : RowObjectEventArgs
    {
        public ValidateRowEventArgs(int rowHandle, object row) : base(rowHandle, row) { }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; } = "";
    }
    public delegate void ValidateRowEventHandler(object sender, ValidateRowEventArgs e);

    public class InvalidRowExceptionEventArgs : EventArgs
    {
        public InvalidRowExceptionEventArgs(string errorText, object row) { ErrorText = errorText; Row = row; }
        public string ErrorText { get; set; }
        public object Row { get; }
        public ExceptionMode ExceptionMode { get; set; } = ExceptionMode.DisplayError;
        public string WindowCaption { get; set; }
    }
    public delegate void InvalidRowExceptionEventHandler(object sender, InvalidRowExceptionEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum NewItemRowPosition { None, Top, Bottom }

    public class GridOptionsView
    {
        internal Action Changed;
        bool filter; NewItemRowPosition pos;
        /// <summary>
        /// ShowGroupPanel, ShowIndicator, the even and odd row appearance flags and ColumnAutoWidth
        /// are only stored and never reach the table, while DevExpress applies each of them to the
        /// display.
        /// </summary>
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        /// <summary>
        /// ShowAutoFilterRow is only stored: no filter row appears and no rebind follows.
        /// DevExpress shows an auto-filter row at the top of the view.
        /// </summary>
        public bool ShowAutoFilterRow { get => filter; set { filter = value; } }
        public NewItemRowPosition NewItemRowPosition { get => pos; set { pos = value; Changed?.Invoke(); } }
    }
    public class GridOptionsSelection { internal Action Changed; bool multi; public bool MultiSelect { get => multi; set { multi = value; Changed?.Invoke(); } } }
    /// <summary>
    /// AllowColumnMoving is only stored, so it does not control column dragging as it does in
    /// DevExpress.
    /// </summary>
    public class GridOptionsCustomization { public bool AllowColumnMoving { get; set; } = true; }
    /// <summary>
    /// Editable only decides whether a new-item row is offered, and the cells stay editable when it
    /// is false. In DevExpress, false makes the whole view read-only.
    /// </summary>
    public class GridOptionsBehavior { public bool Editable { get; set; } = true; }

    public class GridView : ColumnView
    {
        GridControl grid;
        bool binding;
        int lastEditedRow = -1;
        public GridView()
        {
            OptionsView.Changed = Bind;
            OptionsSelection.Changed = Bind;
            Columns.Changed = () => { foreach (var c in Columns) c.View = this; Bind(); };
        }
        public GridView(GridControl grid) : this() { GridControl = grid; }
        public GridColumnCollection Columns { get; } = new GridColumnCollection();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public event ValidateRowEventHandler ValidateRow;
        public event InvalidRowExceptionEventHandler InvalidRowException;
        public event RowObjectEventHandler RowUpdated;
        public event KeyEventHandler KeyDown;
        public event EventHandler FocusedRowChanged;
        public event EventHandler CellValueChanged;

        DataGridView Table => grid?.Table;
        DataTable Data => grid?.DataSource as DataTable ?? (grid?.DataSource as DataView)?.Table;

        public override GridControl GridControl
        {
            get => grid;
            set
            {
                if (grid == value || value == null) return;
                grid = value;
                var t = value.Table;
                t.KeyDown += (s, e) =>
                {
                    KeyDown?.Invoke(this, e);
                    // Enter or Down on the new-item row adds it, as on leaving it.
                    if ((e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down) && pending != null && GetRow(FocusedRowHandle) == pending) { LeaveRow(FocusedRowHandle); KeepFocusLater(); }
                };
                t.CellValueChanged += (s, e) => { if (!binding && e.RowIndex >= 0) { lastEditedRow = e.RowIndex; CellValueChanged?.Invoke(this, EventArgs.Empty); } };
                t.RowLeave += (s, e) => { if (!binding) LeaveRow(e.RowIndex); };
                t.CurrentCellChanged += (s, e) => { if (!binding) { KeepFocusLater(); FocusedRowChanged?.Invoke(this, EventArgs.Empty); } };
                t.CellBeginEdit += OnCellBeginEdit;
                t.DataError += (s, e) => { e.ThrowException = false; InvalidRowException?.Invoke(this, new InvalidRowExceptionEventArgs(e.Exception.Message, null)); };
                Bind();
            }
        }

        /// <summary>
        /// Validates and updates an edited row when the focus leaves it (Mono's DataGridView raises
        /// no RowValidating or RowValidated); an invalid row keeps the focus. The new-item row is
        /// the view's own pending row (Mono's DataGridView adds rows of its own to a bound table),
        /// added to the table once it is valid.
        /// </summary>
        int validating = -1;
        DataRowView pending;
        DataRow invalid; bool stale;
        bool NewItemRow()
        {
            if (pending != null || !(Table.DataSource is DataView view) || OptionsView.NewItemRowPosition == NewItemRowPosition.None || !OptionsBehavior.Editable) return false;
            pending = view.AddNew();
            return true;
        }
        void LeaveRow(int left)
        {
            if (lastEditedRow != left || left >= Table.RowCount) return;
            lastEditedRow = -1;
            var args = new ValidateRowEventArgs(left, GetRow(left));
            validating = left;
            try { ValidateRow?.Invoke(this, args); } finally { validating = -1; }
            if (!args.Valid)
            {
                var ex = new InvalidRowExceptionEventArgs(args.ErrorText, args.Row);
                InvalidRowException?.Invoke(this, ex);
                if (ex.ExceptionMode == ExceptionMode.DisplayError) MessageBox.Show(ex.ErrorText, ex.WindowCaption ?? "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Any mode other than Ignore keeps the focus on the invalid row, so ThrowException
                // behaves like NoAction here. DevExpress throws an exception in that mode.
                if (ex.ExceptionMode != ExceptionMode.Ignore) { invalid = GetDataRow(left); return; }
            }
            if (args.Row == pending && pending != null) { pending.EndEdit(); pending = null; }
            RowUpdated?.Invoke(this, new RowObjectEventArgs(left, args.Row));
        }
        /// <summary>
        /// After the move: the invalid row, still new if it was new, gets the focus back; a new
        /// pending row follows a row added or left untouched.
        /// </summary>
        void KeepFocusLater() { if (Table.IsHandleCreated) Table.BeginInvoke((Action)KeepFocus); }
        void KeepFocus()
        {
            var row = invalid;
            invalid = null;
            binding = true;
            try
            {
                var values = row?.ItemArray;
                // The pending row is still the invalid one if that was new.
                if (row != null && pending?.Row == row && row.RowState != DataRowState.Detached) { Data.Rows.Remove(row); pending = null; }
                // The grid's move ends the pending row's edit: one left untouched is no row.
                // Its numbers go to the next one, so that the table's numbers keep step with the database's.
                object[] numbers = null;
                if (pending != null && !pending.IsNew) { numbers = pending.Row.ItemArray; if (pending.Row.RowState == DataRowState.Added) Data.Rows.Remove(pending.Row); pending = null; stale = true; }
                int col = row == null ? Table.CurrentCell?.ColumnIndex ?? -1 : -1;
                var focus = row ?? (GetRow(Table.CurrentCell?.RowIndex ?? -1) as DataRowView)?.Row;
                if (NewItemRow() | stale)
                {
                    stale = false;
                    if (row?.RowState == DataRowState.Detached) { for (int i = 0; i < values.Length; i++) if (!Data.Columns[i].ReadOnly) pending[i] = values[i]; focus = pending.Row; }
                    else if (numbers != null) foreach (DataColumn c in Data.Columns) if (c.AutoIncrement && !c.ReadOnly) pending[c.Ordinal] = numbers[c.Ordinal];
                    // Mono's grid shows a row added to the table and the new pending row twice.
                    (Table.BindingContext?[Table.DataSource] as CurrencyManager)?.Refresh();
                }
                else if (row == null) return;
                var r = Table.Rows.Cast<DataGridViewRow>().FirstOrDefault(x => focus != null && (x.DataBoundItem as DataRowView)?.Row == focus);
                if (r == null) return;
                if (col >= 0) Table.CurrentCell = r.Cells[col]; else FocusedRowHandle = r.Index;
            }
            finally { binding = false; }
        }

        /// <summary>A column whose editor is a button edit is edited in a real ButtonEdit over the cell.</summary>
        void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            // The new-item row takes the table's defaults when its editing begins, as set by then.
            if (pending != null && GetRow(e.RowIndex) == pending)
                foreach (DataColumn c in Data.Columns) if (pending[c.Ordinal] is DBNull && !(c.DefaultValue is DBNull)) pending[c.Ordinal] = c.DefaultValue;
            var column = Columns[Table.Columns[e.ColumnIndex].DataPropertyName];
            if (!(column?.ColumnEdit is RepositoryItemButtonEdit item) || item is RepositoryItemComboBox) return;   // a combo cell edits itself
            e.Cancel = true;
            var editor = new ButtonEdit();
            editor.Bounds = Table.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            editor.EditValue = Table[e.ColumnIndex, e.RowIndex].Value;
            int row = e.RowIndex, col = e.ColumnIndex;
            void Post() { if (row < Table.RowCount) { Table[col, row].Value = editor.Text; lastEditedRow = row; } }
            editor.ButtonClick += (s, a) => { Post(); Table.EndEdit(); item.RaiseButtonClick(editor, a); };
            editor.Leave += (s, a) => { Post(); grid.Controls.Remove(editor); editor.Dispose(); };
            editor.KeyDown += (s, a) => { if (a.KeyCode == Keys.Enter) Table.Focus(); };
            grid.Controls.Add(editor);
            editor.BringToFront();
            editor.Focus();
        }

        /// <summary>Shows the data source's columns, or the designer's columns where there are any.</summary>
        internal void Bind()
        {
            var t = Table;
            if (t == null || binding) return;
            binding = true;
            try
            {
                t.MultiSelect = OptionsSelection.MultiSelect;
                t.DataSource = null;
                t.Columns.Clear();
                var data = Data;
                if (data != null && Columns.Count == 0)
                    foreach (DataColumn dc in data.Columns) { var c = new GridColumn { FieldName = dc.ColumnName, Caption = dc.Caption, Name = "col" + dc.ColumnName, View = this }; Columns.AddSilently(c); }
                foreach (var c in Columns)
                {
                    DataGridViewColumn v;
                    var dc = data?.Columns[c.FieldName ?? ""];
                    if (c.ColumnEdit is RepositoryItemCheckEdit || dc?.DataType == typeof(bool)) v = new DataGridViewCheckBoxColumn();
                    else if (c.ColumnEdit is RepositoryItemLookUpEdit lk)
                    {
                        v = new DataGridViewComboBoxColumn { CellTemplate = new LookUpCell(), FlatStyle = FlatStyle.Flat, DataSource = lk.DataSource, DisplayMember = lk.DisplayMember, ValueMember = lk.ValueMember };
                        // Mono's combo cell shows the stored value: the caption is looked up here.
                        void Caption(object s, DataGridViewCellFormattingEventArgs e)
                        {
                            if (e.ColumnIndex < 0 || !(((DataGridView)s).Columns[e.ColumnIndex] is DataGridViewComboBoxColumn x) || x.DataSource == null) return;
                            e.Value = LookUpCaption(x.DataSource, x.ValueMember, x.DisplayMember, e.Value);
                            e.FormattingApplied = true;
                        }
                        t.CellFormatting -= Caption;
                        t.CellFormatting += Caption;
                    }
                    else if (c.ColumnEdit is RepositoryItemComboBox cb) { var x = new DataGridViewComboBoxColumn { FlatStyle = FlatStyle.Flat }; foreach (var i in cb.Items) x.Items.Add(i); v = x; }
                    else v = new DataGridViewTextBoxColumn { MaxInputLength = (c.ColumnEdit as RepositoryItemTextEdit)?.MaxLength > 0 ? ((RepositoryItemTextEdit)c.ColumnEdit).MaxLength : c.MaxLength > 0 ? c.MaxLength : 32767 };
                    v.DataPropertyName = c.FieldName;
                    v.Name = c.FieldName ?? c.Name;
                    v.HeaderText = c.Caption ?? c.FieldName;
                    v.Visible = c.Visible;
                    v.ReadOnly = c.OptionsColumn.ReadOnly || !c.OptionsColumn.AllowEdit;
                    v.Width = c.Width;
                    t.Columns.Add(v);
                }
                if (grid.DataSource != null) t.DataSource = grid.DataSource as DataView ?? data?.DefaultView ?? grid.DataSource;
                if (pending != null && pending.DataView != t.DataSource) { pending.CancelEdit(); pending = null; }
                NewItemRow();
            }
            finally { binding = false; }
        }

        public int RowCount => Table?.RowCount ?? 0;
        /// <summary>
        /// DataRowCount counts every row of the underlying table, including rows marked deleted and
        /// rows a view filter hides. DevExpress counts the data rows the view shows.
        /// </summary>
        public int DataRowCount => Data?.Rows.Count ?? 0;
        public int FocusedRowHandle
        {
            get => validating >= 0 ? validating : Table?.CurrentCell?.RowIndex ?? -1;
            set { if (Table != null && value >= 0 && value < Table.RowCount) Table.CurrentCell = Table.Rows[value].Cells.Cast<DataGridViewCell>().FirstOrDefault(c => c.Visible); }
        }
        public int SelectedRowsCount => Table?.SelectedRows.Count > 0 ? Table.SelectedRows.Count : FocusedRowHandle >= 0 ? 1 : 0;

        public int[] GetSelectedRows()
        {
            if (Table == null) return new int[0];
            var rows = Table.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index).Where(i => Table.Rows[i].DataBoundItem != pending).OrderBy(i => i).ToArray();
            return rows.Length > 0 || FocusedRowHandle < 0 || GetRow(FocusedRowHandle) == pending ? rows : new[] { FocusedRowHandle };
        }

        public object GetRow(int rowHandle) => Table != null && rowHandle >= 0 && rowHandle < Table.RowCount ? Table.Rows[rowHandle].DataBoundItem : null;
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);

        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var row = GetDataRow(rowHandle);
            return row == null ? null : row[fieldName];
        }
        public object GetRowCellValue(int rowHandle, GridColumn column) => GetRowCellValue(rowHandle, column.FieldName);
        /// <summary>
        /// The display text is the raw value passed through Convert.ToString, so look-up captions
        /// and column formats are not applied. DevExpress returns the text as the cell shows it.
        /// </summary>
        public string GetRowCellDisplayText(int rowHandle, string fieldName) => Convert.ToString(GetRowCellValue(rowHandle, fieldName));
        public string GetFocusedRowCellDisplayText(string fieldName) => GetRowCellDisplayText(FocusedRowHandle, fieldName);
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(FocusedRowHandle, fieldName);

        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var row = GetDataRow(rowHandle);
            if (row == null) return;
            row[fieldName] = value ?? DBNull.Value;
            lastEditedRow = rowHandle;
            Table.InvalidateRow(rowHandle);
        }
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) => SetRowCellValue(rowHandle, column.FieldName, value);
        public void SetFocusedRowCellValue(string fieldName, object value) => SetRowCellValue(FocusedRowHandle, fieldName, value);

        public void DeleteSelectedRows()
        {
            foreach (var h in GetSelectedRows().OrderByDescending(i => i)) GetDataRow(h)?.Delete();
            stale = true;
            KeepFocusLater();
        }
        /// <summary>
        /// AddNewRow adds a blank row straight to the table and does not focus it. DevExpress
        /// instead opens a new row in the view, which reaches the source only once it is posted.
        /// </summary>
        public void AddNewRow() { Data?.Rows.Add(Data.NewRow()); }
        public void RefreshData() { Table?.Refresh(); }
        public void LayoutChanged() { Table?.Refresh(); }
        public void BestFitColumns() { Table?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }
        public void PopulateColumns() { Columns.ClearSilently(); Bind(); }
        public void CloseEditor() { Table?.EndEdit(); }
        public bool PostEditor() => Table?.EndEdit() ?? true;
        public void UpdateCurrentRow() { Table?.EndEdit(); if (Table?.DataSource != null && GetRow(FocusedRowHandle) != pending) Table.BindingContext[Table.DataSource].EndCurrentEdit(); }
        public void SelectAll() { Table?.SelectAll(); }
        public void BeginSort() { }
        public void EndSort()
        {
            var g = Columns.Where(c => c.GroupIndex >= 0).OrderBy(c => c.GroupIndex).FirstOrDefault();
            if (g != null && Data != null) Data.DefaultView.Sort = "[" + g.FieldName + "]";
        }
        /// <summary>
        /// ClearGrouping only resets the indices, and any sort that EndSort put on the default view
        /// stays in place.
        /// </summary>
        public void ClearGrouping() { foreach (var c in Columns) c.GroupIndex = -1; }

        // The rows and columns as the user sees them, for export and print.
        List<GridColumn> Shown => Columns.Where(c => c.Visible && c.FieldName != null && Data?.Columns.Contains(c.FieldName) == true).ToList();
        IEnumerable<DataRow> Rows => Data == null ? Enumerable.Empty<DataRow>() : Data.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted);
        string Cell(DataRow r, GridColumn c) => Convert.ToString(c.ColumnEdit is RepositoryItemLookUpEdit lk ? LookUpCaption(lk.DataSource, lk.ValueMember, lk.DisplayMember, r[c.FieldName]) : r[c.FieldName]);
        /// <summary>The caption a look-up editor shows for a stored value (or, members swapped, the value of a caption).</summary>
        static object LookUpCaption(object items, string valueMember, string displayMember, object value)
        {
            if (items is IEnumerable list)
                foreach (var i in list)
                    if (Convert.ToString(TypeDescriptor.GetProperties(i)[valueMember].GetValue(i)) == Convert.ToString(value)) return TypeDescriptor.GetProperties(i)[displayMember].GetValue(i);
            return value;
        }
        /// <summary>
        /// A look-up cell whose list opens on the cell's own item and that stores the value of the
        /// caption chosen (Mono's opens on the last item chosen in the column and stores the caption).
        /// </summary>
        class LookUpCell : DataGridViewComboBoxCell
        {
            public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
            {
                base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
                var list = (ComboBox)DataGridView.EditingControl;
                list.SelectedIndex = list.FindStringExact(Convert.ToString(initialFormattedValue));
            }
            public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter)
                => LookUpCaption(DataSource, DisplayMember, ValueMember, formattedValue);
        }
        string Header(GridColumn c) => c.Caption ?? c.FieldName;

        public override void ExportToText(string path) => ExportSeparated(path, "\t", new UTF8Encoding(false));
        public void ExportToCsv(string path) => ExportToCsv(path, new CsvExportOptions());
        public override void ExportToCsv(string path, CsvExportOptions options) => ExportSeparated(path, options.Separator, options.Encoding);
        void ExportSeparated(string path, string separator, Encoding encoding)
        {
            var cols = Shown;
            var sb = new StringBuilder();
            sb.AppendLine(string.Join(separator, cols.Select(Header)));
            foreach (var r in Rows) sb.AppendLine(string.Join(separator, cols.Select(c => Quote(Cell(r, c), separator))));
            File.WriteAllText(path, sb.ToString(), encoding);
        }
        static string Quote(string s, string separator) => s.Contains(separator) || s.Contains("\"") || s.Contains("\n") ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;

        public override void ExportToHtml(string path)
        {
            var cols = Shown;
            var sb = new StringBuilder("<!DOCTYPE html>\n<html><head><meta charset=\"utf-8\"></head><body><table border=\"1\">\n<tr>");
            foreach (var c in cols) sb.Append("<th>").Append(System.Net.WebUtility.HtmlEncode(Header(c))).Append("</th>");
            sb.Append("</tr>\n");
            foreach (var r in Rows)
            {
                sb.Append("<tr>");
                foreach (var c in cols) sb.Append("<td>").Append(System.Net.WebUtility.HtmlEncode(Cell(r, c))).Append("</td>");
                sb.Append("</tr>\n");
            }
            File.WriteAllText(path, sb.Append("</table></body></html>\n").ToString(), new UTF8Encoding(false));
        }

        public override void ExportToRtf(string path)
        {
            var cols = Shown;
            var sb = new StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs18" + "\n");
            void Row(IEnumerable<string> cells)
            {
                sb.Append(@"\trowd");
                for (int i = 1; i <= cols.Count; i++) sb.Append(@"\cellx").Append(i * 1800);
                foreach (var s in cells) sb.Append(@"\intbl ").Append(RtfText(s)).Append(@"\cell");
                sb.Append(@"\row").Append('\n');
            }
            Row(cols.Select(Header));
            foreach (var r in Rows) Row(cols.Select(c => Cell(r, c)));
            File.WriteAllText(path, sb.Append("}").ToString(), Encoding.ASCII);
        }
        static string RtfText(string s)
        {
            var sb = new StringBuilder();
            foreach (char ch in s)
                if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                else if (ch > 127) sb.Append(@"\u").Append((short)ch).Append('?');
                else sb.Append(ch);
            return sb.ToString();
        }

        public override void ExportToXls(string path) => ExportWorkbook(path, new NPOI.HSSF.UserModel.HSSFWorkbook());
        public override void ExportToXlsx(string path) => ExportWorkbook(path, new NPOI.XSSF.UserModel.XSSFWorkbook());
        void ExportWorkbook(string path, NPOI.SS.UserModel.IWorkbook book)
        {
            var cols = Shown;
            var sheet = book.CreateSheet(Name ?? "Sheet1");
            var head = sheet.CreateRow(0);
            for (int i = 0; i < cols.Count; i++) head.CreateCell(i).SetCellValue(Header(cols[i]));
            int n = 1;
            foreach (var r in Rows)
            {
                var row = sheet.CreateRow(n++);
                for (int i = 0; i < cols.Count; i++)
                {
                    var v = cols[i].ColumnEdit is RepositoryItemLookUpEdit ? Cell(r, cols[i]) : r[cols[i].FieldName];
                    var cell = row.CreateCell(i);
                    if (v is IConvertible && !(v is string) && !(v is bool) && !(v is DateTime) && !(v is DBNull)) cell.SetCellValue(Convert.ToDouble(v));
                    else cell.SetCellValue(Convert.ToString(v));
                }
            }
            using (var fs = File.Create(path)) book.Write(fs);
        }

        /// <summary>The rows as pages of text lines, shared by the PDF export and the print preview.</summary>
        List<List<string>> Pages(int linesPerPage)
        {
            var cols = Shown;
            var widths = cols.Select(c => Math.Min(30, Math.Max(Header(c).Length, Rows.Select(r => Cell(r, c).Length).DefaultIfEmpty(0).Max()))).ToList();
            string Line(IEnumerable<string> cells) => string.Join(" | ", cells.Select((s, i) => (s.Length > widths[i] ? s.Substring(0, widths[i]) : s).PadRight(widths[i])));
            var pages = new List<List<string>>();
            List<string> page = null;
            foreach (var r in Rows.Select(r => Line(cols.Select(c => Cell(r, c)))).DefaultIfEmpty(null))
            {
                if (page == null || page.Count >= linesPerPage) { page = new List<string> { Line(cols.Select(Header)), new string('-', widths.Sum() + 3 * Math.Max(0, widths.Count - 1)) }; pages.Add(page); }
                if (r != null) page.Add(r);
            }
            return pages;
        }

        /// <summary>
        /// The PDF holds the rows as plain monospaced text lines cut to pages of 60 lines, not the
        /// grid's drawn layout as in DevExpress.
        /// </summary>
        public override void ExportToPdf(string path) => PdfWriter.Write(path, Pages(60));

        /// <summary>The rows drawn as pages and shown in the page preview.</summary>
        public void ShowPrintPreview()
        {
            // The preview pages are bitmaps of the same text lines, 55 lines to a page, not
            // DevExpress's print preview of the grid.
            var pages = new List<KeyValuePair<Bitmap, string>>();
            using (var font = new Font(FontFamily.GenericMonospace, 8))
                foreach (var page in Pages(55))
                {
                    var bmp = new Bitmap(850, 1100);
                    using (var g = Graphics.FromImage(bmp))
                    {
                        g.Clear(Color.White);
                        float y = 50;
                        foreach (var line in page) { g.DrawString(line, font, Brushes.Black, 50, y); y += font.GetHeight(g); }
                    }
                    pages.Add(new KeyValuePair<Bitmap, string>(bmp, string.Join("\n", page)));
                }
            PagePreview.Show(pages);
        }
    }
}
