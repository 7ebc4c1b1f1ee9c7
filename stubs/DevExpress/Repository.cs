// Stand-in for the DevExpress WinForms suite, which no registry serves: the editors' Properties
// (repository items). Each setting is handed on to the WinForms control that owns it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>A list that tells its owner when it changes.</summary>
    public class ItemList<T> : IEnumerable<T>
    {
        readonly List<T> items = new List<T>();
        internal Action Changed;
        public int Count => items.Count;
        public T this[int index] { get => items[index]; set { items[index] = value; Changed?.Invoke(); } }
        public int Add(T item) { items.Add(item); Changed?.Invoke(); return items.Count - 1; }
        public void AddRange(T[] range) { items.AddRange(range); Changed?.Invoke(); }
        public void Clear() { items.Clear(); Changed?.Invoke(); }
        public void Remove(T item) { items.Remove(item); Changed?.Invoke(); }
        public void RemoveAt(int index) { items.RemoveAt(index); Changed?.Invoke(); }
        internal void AddSilently(T item) => items.Add(item);
        internal void ClearSilently() => items.Clear();
        public bool Contains(T item) => items.Contains(item);
        public int IndexOf(T item) => items.IndexOf(item);
        public IEnumerator<T> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class RepositoryItem : Component, ISupportInitialize
    {
        internal Control Owner;
        bool readOnly;
        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public bool AllowFocused { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool ReadOnly
        {
            get => readOnly;
            set { readOnly = value; if (Owner is TextBoxBase t) t.ReadOnly = value; else if (Owner != null) Owner.Enabled = !value; }
        }
        public event EventHandler EditValueChanged;
        internal void RaiseEditValueChanged(object sender) => EditValueChanged?.Invoke(sender, EventArgs.Empty);
        public void BeginInit() { }
        public virtual void EndInit() { if (Owner != null) Appearance.ApplyTo(Owner); }
    }

    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength;
        public int MaxLength { get => maxLength; set { maxLength = value; if (Owner is TextBox t) t.MaxLength = value == 0 ? 32767 : value; } }
        public char PasswordChar { get => (Owner as TextBox)?.PasswordChar ?? default(char); set { if (Owner is TextBox t) t.PasswordChar = value; } }
        public DevExpress.XtraEditors.Mask.MaskProperties Mask { get; } = new DevExpress.XtraEditors.Mask.MaskProperties();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public string NullText { get; set; }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles style;
        public ItemList<EditorButton> Buttons { get; } = new ItemList<EditorButton>();
        public event ButtonPressedEventHandler ButtonClick;
        internal void RaiseButtonClick(object editor, ButtonPressedEventArgs e) => ButtonClick?.Invoke(editor, e);
        public TextEditStyles TextEditStyle
        {
            get => style;
            set { style = value; if (Owner is TextBox t) t.ReadOnly = value != TextEditStyles.Standard; else if (Owner is ComboBox c && !(Owner.Parent is LookUpEdit)) c.DropDownStyle = value == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList; }
        }
    }

    public class RepositoryItemComboBox : RepositoryItemButtonEdit
    {
        public ItemList<object> Items { get; } = new ItemList<object>();
    }

    public class RepositoryItemLookUpEdit : RepositoryItemComboBox
    {
        object dataSource; string display, value;
        public ItemList<LookUpColumnInfo> Columns { get; } = new ItemList<LookUpColumnInfo>();
        public object DataSource { get => dataSource; set { dataSource = value; (Owner?.Parent as LookUpEdit)?.Bind(); } }
        public string DisplayMember { get => display; set { display = value; (Owner?.Parent as LookUpEdit)?.Bind(); } }
        public string ValueMember { get => this.value; set { this.value = value; (Owner?.Parent as LookUpEdit)?.Bind(); } }
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        public decimal MaxValue { get => (Owner as NumericUpDown)?.Maximum ?? 0; set { if (Owner is NumericUpDown n && value != 0) n.Maximum = value; } }
        public decimal MinValue { get => (Owner as NumericUpDown)?.Minimum ?? 0; set { if (Owner is NumericUpDown n) n.Minimum = value; } }
        public bool IsFloatValue { get; set; }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption;
        public string Caption { get => caption; set { caption = value; if (Owner != null) Owner.Text = value; } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
    }

    public class RepositoryItemToggleSwitch : RepositoryItemCheckEdit
    {
        public string OnText { get; set; }
        public string OffText { get; set; }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        int columns;
        public ItemList<RadioGroupItem> Items { get; } = new ItemList<RadioGroupItem>();
        public int Columns { get => columns; set { columns = value; (Owner as RadioGroup)?.Arrange(); } }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode mode = PictureSizeMode.Zoom;
        public PictureSizeMode SizeMode
        {
            get => mode;
            set { mode = value; if (Owner is PictureBox p) p.SizeMode = value == PictureSizeMode.Clip ? PictureBoxSizeMode.Normal : value == PictureSizeMode.Stretch ? PictureBoxSizeMode.StretchImage : PictureBoxSizeMode.Zoom; }
        }
        public override void EndInit() { base.EndInit(); if (Owner != null && Appearance.Options.UseBackColor) Owner.BackColor = Appearance.BackColor; }
    }

    public class RepositoryItemHyperLinkEdit : RepositoryItemTextEdit { }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        public bool ShowTitle { get; set; }
        public int Maximum { get => (Owner as ProgressBar)?.Maximum ?? 100; set { if (Owner is ProgressBar p) p.Maximum = value; } }
        public int Minimum { get => (Owner as ProgressBar)?.Minimum ?? 0; set { if (Owner is ProgressBar p) p.Minimum = value; } }
        public int Step { get; set; } = 10;
    }

    public class RepositoryItemTrackBar : RepositoryItem
    {
        public int Maximum { get => (Owner as TrackBar)?.Maximum ?? 10; set { if (Owner is TrackBar t) t.Maximum = value; } }
        public int Minimum { get => (Owner as TrackBar)?.Minimum ?? 0; set { if (Owner is TrackBar t) t.Minimum = value; } }
        public TickStyle TickStyle { get => (Owner as TrackBar)?.TickStyle ?? TickStyle.BottomRight; set { if (Owner is TrackBar t) t.TickStyle = value; } }
    }

    public class RepositoryItemCollection : ItemList<RepositoryItem> { }

    public class PersistentRepository : Component
    {
        public PersistentRepository() { }
        public PersistentRepository(IContainer container) { container.Add(this); }
        public RepositoryItemCollection Items { get; } = new RepositoryItemCollection();
    }
}
