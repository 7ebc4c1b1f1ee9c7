// Stand-in for the DevExpress WinForms suite, which no registry serves: the editors, each one a
// plain System.Windows.Forms control with the EditValue, Properties and events the program uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    public class XtraForm : Form
    {
        public XtraForm() { IconOptions = new FormIconOptions(this); }
        public FormIconOptions IconOptions { get; }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel => DevExpress.LookAndFeel.UserLookAndFeel.Default;
    }

    public class FormIconOptions
    {
        readonly Form form;
        public FormIconOptions(Form form) { this.form = form; }
        public Icon Icon { get => form.Icon; set => form.Icon = value; }
    }

    /// <summary>A modal box of its own: the icon, the text in a label, and the buttons asked for.</summary>
    public static class XtraMessageBox
    {
        public static DialogResult Show(string text) => Show(null, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => Show(null, text, caption, buttons, icon, defaultButton);
        /// <summary>
        /// The allowHtmlText argument is ignored, so markup shows as literal text, unlike
        /// DevExpress, which renders the tags when it is True.
        /// </summary>
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, DefaultBoolean allowHtmlText) => Show(null, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text) => Show(owner, text, "", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => Show(owner, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => Show(owner, text, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(owner, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
        {
            var results = buttons == MessageBoxButtons.OKCancel ? new[] { DialogResult.OK, DialogResult.Cancel }
                : buttons == MessageBoxButtons.YesNo ? new[] { DialogResult.Yes, DialogResult.No }
                : buttons == MessageBoxButtons.YesNoCancel ? new[] { DialogResult.Yes, DialogResult.No, DialogResult.Cancel }
                : buttons == MessageBoxButtons.RetryCancel ? new[] { DialogResult.Retry, DialogResult.Cancel }
                : buttons == MessageBoxButtons.AbortRetryIgnore ? new[] { DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore }
                : new[] { DialogResult.OK };
            using (var box = new Form { Text = caption ?? "", FormBorderStyle = FormBorderStyle.FixedDialog, MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false, StartPosition = FormStartPosition.CenterParent, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Padding = new Padding(12) })
            {
                var image = icon == MessageBoxIcon.Question ? SystemIcons.Question : icon == MessageBoxIcon.Exclamation ? SystemIcons.Exclamation : icon == MessageBoxIcon.Error ? SystemIcons.Error : icon == MessageBoxIcon.Information ? SystemIcons.Information : null;
                var label = new Label { Text = text ?? "", AutoSize = true, MaximumSize = new Size(480, 0), Location = new Point(image == null ? 12 : 56, 16) };
                if (image != null) box.Controls.Add(new PictureBox { Image = image.ToBitmap(), Size = new Size(32, 32), Location = new Point(12, 12) });
                box.Controls.Add(label);
                int y = Math.Max(52, label.Bottom + 16), x = 12;
                for (int i = 0; i < results.Length; i++)
                {
                    var b = new Button { Text = results[i].ToString(), DialogResult = results[i], Location = new Point(x, y), Width = 80 };
                    box.Controls.Add(b);
                    x += 88;
                    if (i == (int)defaultButton >> 8) { box.AcceptButton = b; box.ActiveControl = b; }
                }
                if (results.Length == 1 || results.Contains(DialogResult.Cancel)) box.CancelButton = (IButtonControl)box.Controls.OfType<Button>().Last();
                // The focus goes back to the control that had it, as with the real box; where Mono has lost
                // it (after another dialog), to the active control of the active window.
                var focus = Application.OpenForms.Cast<Control>().FirstOrDefault(f => f.ContainsFocus)
                    ?? Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.IsMdiContainer)?.ActiveMdiChild ?? Form.ActiveForm;
                for (Control next; (next = focus?.Controls.Cast<Control>().FirstOrDefault(c => c.ContainsFocus) ?? (focus as ContainerControl)?.ActiveControl) != null;) focus = next;
                try { return owner == null ? box.ShowDialog() : box.ShowDialog(owner); }
                finally
                {
                    focus?.Focus();
                    // Mono can lose it again while it activates the window, after another dialog.
                    focus?.BeginInvoke(new Action(() => { if (!Application.OpenForms.Cast<Control>().Any(f => f.ContainsFocus)) focus.Focus(); }));
                }
            }
        }
    }

    public class ButtonImageOptions { public Image Image { get; set; } public ImageList ImageList { get; set; } public int ImageIndex { get; set; } }

    public class SimpleButton : Button
    {
        public SimpleButton()
        {
            Appearance.Changed = a => a.ApplyTo(this);
            ImageOptions = new ButtonImageOptionsOf(this);
        }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public ButtonImageOptionsOf ImageOptions { get; }
        public object StyleController { get; set; }
        public class ButtonImageOptionsOf
        {
            readonly Button owner;
            internal ButtonImageOptionsOf(Button owner) { this.owner = owner; }
            public Image Image { get => owner.Image; set { owner.Image = value; owner.ImageAlign = ContentAlignment.MiddleLeft; } }
        }
    }

    /// <summary>
    /// This stub is a plain SimpleButton with no arrow part and no drop-down menu, unlike the
    /// DevExpress DropDownButton.
    /// </summary>
    public class DropDownButton : SimpleButton { }

    public class LabelControl : Label
    {
        public LabelControl() { Appearance.Changed = a => a.ApplyTo(this); AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public object StyleController { get; set; }
        /// <summary>
        /// The getter gives only Default or Vertical: a Horizontal set reads back as Default and a
        /// None set as Vertical, unlike DevExpress, which returns the mode as set. None and
        /// Vertical both turn WinForms AutoSize off.
        /// </summary>
        public LabelAutoSizeMode AutoSizeMode { get => AutoSize ? LabelAutoSizeMode.Default : LabelAutoSizeMode.Vertical; set => AutoSize = value != LabelAutoSizeMode.Vertical && value != LabelAutoSizeMode.None; }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public GroupControl() { AppearanceCaption.Changed = a => a.ApplyTo(this); }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
    }

    public class SplitGroupPanel : Panel, ISupportInitialize { public void BeginInit() { } public void EndInit() { } }

    public class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        public new void BeginInit() { }
        public new void EndInit() { }
        public new SplitGroupPanel Panel1 { get; } = new SplitGroupPanel { Dock = DockStyle.Fill };
        public new SplitGroupPanel Panel2 { get; } = new SplitGroupPanel { Dock = DockStyle.Fill };
        public SplitContainerControl() { base.Panel1.Controls.Add(Panel1); base.Panel2.Controls.Add(Panel2); }
        public bool Horizontal { get => Orientation == Orientation.Vertical; set => Orientation = value ? Orientation.Vertical : Orientation.Horizontal; }
        public int SplitterPosition { get => SplitterDistance; set { try { SplitterDistance = value; } catch (Exception) { } } }
    }

    /// <summary>What every editor shares: EditValue and its change event, Properties, StyleController.</summary>
    public interface IEditValue { object EditValue { get; set; } }

    /// <summary>
    /// The text editors' base: a control that hosts one WinForms control (a TextBox by default)
    /// and hands its text, keys and focus on.
    /// </summary>
    public class BaseEdit : UserControl, IEditValue
    {
        protected readonly Control Inner;
        protected RepositoryItemTextEdit properties;
        public BaseEdit()
        {
            Inner = CreateInner();
            Inner.Dock = DockStyle.Fill;
            Controls.Add(Inner);
            properties = CreateProperties(); properties.Owner = Inner;
            Inner.TextChanged += (s, e) => { OnTextChanged(e); OnEditValueChanged(); };
            Inner.KeyDown += (s, e) => OnKeyDown(e);
            Inner.KeyPress += (s, e) => OnKeyPress(e);
            Inner.KeyUp += (s, e) => OnKeyUp(e);
            Inner.Click += (s, e) => OnClick(e);
            Inner.DoubleClick += (s, e) => OnDoubleClick(e);
            Height = 20;
        }
        protected virtual Control CreateInner() => new TextBox();
        protected virtual RepositoryItemTextEdit CreateProperties() => new RepositoryItemTextEdit();
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text { get => Inner.Text; set => Inner.Text = value ?? ""; }
        public object StyleController { get; set; }
        /// <summary>
        /// A number or date set here is stored as its text and read back as a string, unlike
        /// DevExpress, where EditValue keeps the object given until the user edits it.
        /// </summary>
        public virtual object EditValue { get => Text; set => Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        public event EventHandler EditValueChanged;
        protected void OnEditValueChanged() => EditValueChanged?.Invoke(this, EventArgs.Empty);
        public new bool Focus() => Inner.Focus();
        public void SelectAll() { if (Inner is TextBoxBase t) t.SelectAll(); }
    }

    public class TextEdit : BaseEdit
    {
        public RepositoryItemTextEdit Properties => properties;
    }

    public class MemoEdit : TextEdit
    {
        protected override Control CreateInner() => new TextBox { Multiline = true, ScrollBars = ScrollBars.Both, WordWrap = false };
    }

    public class ButtonEdit : TextEdit
    {
        public ButtonEdit()
        {
            // One fixed button stands for all Properties.Buttons. A click always reports the first
            // of them, or a new Ellipsis button, unlike DevExpress, which draws and reports each
            // button.
            var button = new Button { Text = "...", Dock = DockStyle.Right, Width = 24, Cursor = Cursors.Default };
            Controls.Add(button);
            button.Click += (s, e) => { var b = Properties.Buttons.Count > 0 ? Properties.Buttons[0] : new EditorButton(); var a = new ButtonPressedEventArgs(b); ButtonClick?.Invoke(this, a); };
        }
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)properties;
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemButtonEdit();
        public event ButtonPressedEventHandler ButtonClick;
    }

    public class HyperLinkEdit : ButtonEdit
    {
        /// <summary>
        /// The LinkLabel only shows the text, and the inherited button stays visible. A click does
        /// not open the link, unlike DevExpress, which starts it.
        /// </summary>
        protected override Control CreateInner() => new LinkLabel();
        public new RepositoryItemHyperLinkEdit Properties => (RepositoryItemHyperLinkEdit)properties;
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemHyperLinkEdit();
    }

    /// <summary>A ComboBox inside; EditValue is the chosen item, or the typed text.</summary>
    public class ComboBoxEdit : ButtonEdit
    {
        public ComboBoxEdit()
        {
            foreach (Control c in Controls) if (c is Button) c.Visible = false;
            Combo.SelectedIndexChanged += (s, e) => { SelectedIndexChanged?.Invoke(this, e); SelectedValueChanged?.Invoke(this, e); };
            Properties.Items.Changed = () =>
            {
                // As in DevExpress, the edit value outlives a change of the items; an item showing it is chosen.
                if (pending == null && Combo.SelectedIndex >= 0) pending = Combo.SelectedItem;
                Combo.Items.Clear(); foreach (var i in Properties.Items) Combo.Items.Add(i);
                int k = pending == null ? -1 : Combo.Items.IndexOf(pending);
                if (k < 0 && pending != null) k = Combo.FindStringExact(Convert.ToString(pending));
                if (k >= 0) { Combo.SelectedIndex = k; pending = null; }
            };
        }
        protected ComboBox Combo => (ComboBox)Inner;
        protected override Control CreateInner() => new ComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)properties;
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemComboBox();
        public int SelectedIndex { get => Combo.SelectedIndex; set => Combo.SelectedIndex = value; }
        public object SelectedItem { get => Combo.SelectedItem; set => Combo.SelectedItem = value; }
        public override object EditValue
        {
            get => Combo.SelectedItem ?? (object)Combo.Text;
            set { int i = value == null ? -1 : Combo.Items.IndexOf(value); pending = i < 0 ? value : null; if (i >= 0) Combo.SelectedIndex = i; else Combo.Text = Convert.ToString(value); }
        }
        // As in DevExpress, a value set before the items are added is chosen once they are.
        object pending;
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
    }

    /// <summary>Rows of Properties.DataSource to choose from; EditValue is the chosen row's value member.</summary>
    public class LookUpEdit : ComboBoxEdit
    {
        public LookUpEdit() { Combo.DropDownStyle = ComboBoxStyle.DropDownList; }
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)properties;
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemLookUpEdit();
        public override object EditValue
        {
            get => Combo.SelectedIndex < 0 ? null : Combo.SelectedValue;
            set
            {
                // Before Bind has set a data source, a value set here is dropped, unlike
                // DevExpress, which keeps EditValue and shows it once rows arrive. A value that no
                // row has clears the choice.
                if (Combo.DataSource == null) return;
                try { Combo.SelectedValue = value; } catch (Exception) { }
                if (value == null || Combo.SelectedValue == null || Convert.ToString(Combo.SelectedValue) != Convert.ToString(value)) Combo.SelectedIndex = -1;
            }
        }
        public string GetDisplayText() => Combo.SelectedIndex < 0 ? "" : Combo.Text;
        internal void Bind()
        {
            if (Properties.DataSource == null || Properties.DisplayMember == null || Properties.ValueMember == null) return;
            Combo.DisplayMember = Properties.DisplayMember; Combo.ValueMember = Properties.ValueMember; Combo.DataSource = Properties.DataSource;
            Combo.SelectedIndex = -1;
        }
    }

    public class SpinEdit : NumericUpDown, IEditValue
    {
        public SpinEdit() { Properties = new RepositoryItemSpinEdit { Owner = this }; Maximum = decimal.MaxValue; Minimum = decimal.MinValue; ValueChanged += (s, e) => EditValueChanged?.Invoke(this, EventArgs.Empty); }
        public RepositoryItemSpinEdit Properties { get; }
        public object StyleController { get; set; }
        public object EditValue { get => Value; set => Value = Math.Max(Minimum, Math.Min(Maximum, Convert.ToDecimal(value))); }
        public event EventHandler EditValueChanged;
    }

    public class CheckEdit : CheckBox, IEditValue
    {
        public CheckEdit() { Properties = new RepositoryItemCheckEdit { Owner = this }; CheckedChanged += (s, e) => EditValueChanged?.Invoke(this, EventArgs.Empty); }
        public RepositoryItemCheckEdit Properties { get; }
        public object StyleController { get; set; }
        public object EditValue { get => Checked; set => Checked = value != null && !(value is DBNull) && Convert.ToBoolean(value); }
        public event EventHandler EditValueChanged;
    }

    public class PictureEdit : PictureBox, IEditValue
    {
        public PictureEdit() { Properties = new RepositoryItemPictureEdit { Owner = this }; SizeMode = PictureBoxSizeMode.Zoom; }
        public RepositoryItemPictureEdit Properties { get; }
        public object StyleController { get; set; }
        /// <summary>
        /// Only an Image gives a picture here. A byte array gives none, unlike DevExpress, which
        /// also loads an image from bytes. The change event fires on every set, even of the same
        /// image.
        /// </summary>
        public object EditValue { get => Image; set { Image = value as Image; EditValueChanged?.Invoke(this, EventArgs.Empty); } }
        public event EventHandler EditValueChanged;
    }

    public class ProgressBarControl : ProgressBar, IEditValue
    {
        public ProgressBarControl() { Properties = new RepositoryItemProgressBar { Owner = this }; }
        public RepositoryItemProgressBar Properties { get; }
        public object StyleController { get; set; }
        public int Position { get => Value; set => Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        public object EditValue { get => Value; set => Position = Convert.ToInt32(value); }
        public new void Increment(int value) => Position = Value + value;
        // As in DevExpress, the text is the position.
        public override string Text { get => Value.ToString(); set { if (int.TryParse(value, out int v)) Position = v; } }
    }

    public class TrackBarControl : TrackBar, IEditValue
    {
        public TrackBarControl() { Properties = new RepositoryItemTrackBar { Owner = this }; ValueChanged += (s, e) => EditValueChanged?.Invoke(this, EventArgs.Empty); }
        public RepositoryItemTrackBar Properties { get; }
        public object StyleController { get; set; }
        public object EditValue
        {
            get => Value;
            set { int v = Convert.ToInt32(value); if (v > Maximum) Maximum = v; if (v < Minimum) Minimum = v; Value = v; }
        }
        public event EventHandler EditValueChanged;
    }

    /// <summary>Radio buttons in Properties.Columns columns; EditValue is the chosen item's Value.</summary>
    public class RadioGroup : Panel, IEditValue
    {
        int selected = -1;
        readonly List<RadioButton> buttons = new List<RadioButton>();
        public RadioGroup()
        {
            Properties = new RepositoryItemRadioGroup { Owner = this };
            Properties.Items.Changed = Rebuild;
            BorderStyle = BorderStyle.FixedSingle;
        }
        public RepositoryItemRadioGroup Properties { get; }
        public object StyleController { get; set; }
        public int SelectedIndex
        {
            get => selected;
            set
            {
                if (value < -1 || value >= buttons.Count || value == selected) return;
                selected = value;
                pending = value < 0 ? null : Properties.Items[value].Value;
                for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == value;
                // As in DevExpress, the edit value's change is told first.
                EditValueChanged?.Invoke(this, EventArgs.Empty);
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        object pending;
        /// <summary>As in DevExpress, a value no item has yet is kept and chosen once such an item is added.</summary>
        public object EditValue
        {
            get => selected < 0 ? pending : Properties.Items[selected].Value;
            set { for (int i = 0; i < Properties.Items.Count; i++) if (Equals(Convert.ToString(Properties.Items[i].Value), Convert.ToString(value))) { SelectedIndex = i; return; } SelectedIndex = -1; pending = value; }
        }
        /// <summary>The edit value as text, as BaseEdit.Text is.</summary>
        public override string Text { get => Convert.ToString(EditValue); set => EditValue = value; }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler EditValueChanged;
        protected override void OnResize(EventArgs e) { base.OnResize(e); Arrange(); }
        void Rebuild()
        {
            foreach (var b in buttons) Controls.Remove(b);
            buttons.Clear();
            for (int i = 0; i < Properties.Items.Count; i++)
            {
                int index = i;
                var b = new RadioButton { Text = Properties.Items[i].Description, AutoCheck = false, Checked = i == selected };
                b.Click += (s, e) => SelectedIndex = index;
                buttons.Add(b); Controls.Add(b);
            }
            if (selected >= buttons.Count) selected = -1;
            Arrange();
            if (selected < 0 && pending != null) EditValue = pending;
        }
        internal void Arrange()
        {
            if (buttons.Count == 0) return;
            int cols = Properties.Columns > 0 ? Properties.Columns : buttons.Count;
            int rows = (buttons.Count + cols - 1) / cols;
            int w = Math.Max(1, (ClientSize.Width - 4) / cols), h = Math.Max(18, (ClientSize.Height - 2) / rows);
            for (int i = 0; i < buttons.Count; i++) buttons[i].SetBounds(2 + (i % cols) * w, 1 + (i / cols) * h, w, Math.Min(h, 24));
        }
    }

    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        public CheckedListBoxControl() { CheckOnClick = true; Items = new CheckedListBoxItemCollection(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public new CheckedListBoxItemCollection Items { get; }
        /// <summary>Items are checked one at a time; a multiple selection is taken as single.</summary>
        public override SelectionMode SelectionMode { get => base.SelectionMode; set => base.SelectionMode = value == SelectionMode.None ? value : SelectionMode.One; }
        public object StyleController { get; set; }
        public void CheckAll() { for (int i = 0; i < base.Items.Count; i++) SetItemChecked(i, true); }
        public void UnCheckAll() { for (int i = 0; i < base.Items.Count; i++) SetItemChecked(i, false); }
        public CheckState GetItemCheckState(int index, bool _) => GetItemCheckState(index);
        internal ObjectCollection BaseItems => base.Items;
        internal void AddBase(object item, bool isChecked) => base.Items.Add(item, isChecked);
    }

    public class ImageListBoxControl : ListBox { public object StyleController { get; set; } }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum ButtonPredefines { Glyph, Down, Up, Left, Right, Ellipsis, Delete, OK, Plus, Minus, Redo, Undo, Close, Combo, DropDown, SpinUp, SpinDown, SpinLeft, SpinRight, Search, Clear, Separator }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum PictureSizeMode { Clip, Stretch, Zoom, StretchHorizontal, StretchVertical, Squeeze }
    public enum ExceptionMode { DisplayError, ThrowException, NoAction, Ignore }

    public class EditorButtonImageOptions { public Image Image { get; set; } }

    public class EditorButton
    {
        public EditorButton() { Kind = ButtonPredefines.Ellipsis; }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, EditorButtonImageOptions imageOptions, KeyShortcut shortcut, SerializableAppearanceObject appearance, SerializableAppearanceObject appearanceHovered, SerializableAppearanceObject appearancePressed, SerializableAppearanceObject appearanceDisabled, string toolTip, object tag, SuperToolTip superTip, ToolTipAnchor toolTipAnchor)
        { Kind = kind; Caption = caption; Tag = tag; }
        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; }
        public object Tag { get; set; }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
        public override string ToString() => Description;
    }

    public class CheckedListBoxItem
    {
        public CheckedListBoxItem() { }
        public CheckedListBoxItem(object value) { Value = value; }
        public CheckedListBoxItem(object value, string description) { Value = value; Description = description; }
        public CheckedListBoxItem(object value, string description, CheckState state, bool enabled) { Value = value; Description = description; CheckState = state; Enabled = enabled; }
        public object Value { get; set; }
        public string Description { get; set; }
        public CheckState CheckState { get; set; }
        public bool Enabled { get; set; } = true;
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    public class CheckedListBoxItemCollection : IEnumerable
    {
        readonly CheckedListBoxControl owner;
        readonly List<CheckedListBoxItem> items = new List<CheckedListBoxItem>();
        internal CheckedListBoxItemCollection(CheckedListBoxControl owner) { this.owner = owner; }
        public int Count => items.Count;
        public CheckedListBoxItem this[int index] => items[index];
        public void Add(object item)
        {
            var i = item as CheckedListBoxItem ?? new CheckedListBoxItem(item);
            // Only Value and CheckState reach the list box. Enabled is ignored, so a disabled item
            // can still be checked, unlike DevExpress.
            items.Add(i); owner.AddBase(i, i.CheckState == CheckState.Checked);
        }
        public void Add(object value, bool isChecked) { Add(new CheckedListBoxItem(value, null, isChecked ? CheckState.Checked : CheckState.Unchecked, true)); }
        public void AddRange(CheckedListBoxItem[] range) { foreach (var i in range) Add(i); }
        public void Clear() { items.Clear(); owner.BaseItems.Clear(); }
        public List<object> GetCheckedValues() { var l = new List<object>(); foreach (int i in owner.CheckedIndices) l.Add(items[i].Value); return l; }
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }

    public class LookUpColumnInfo
    {
        public LookUpColumnInfo() { }
        public LookUpColumnInfo(string fieldName, string caption) { FieldName = fieldName; Caption = caption; }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment, DevExpress.Data.ColumnSortOrder sortOrder, DefaultBoolean allowSort)
        { FieldName = fieldName; Caption = caption; Visible = visible; }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
    }
}

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom }
    public class MaskProperties
    {
        public MaskType MaskType { get; set; }
        public string EditMask { get; set; }
        public bool UseMaskAsDisplayFormat { get; set; }
    }
}
