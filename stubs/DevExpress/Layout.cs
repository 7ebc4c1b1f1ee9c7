// Stand-in for the DevExpress WinForms suite, which no registry serves: the layout control. The
// designer already places every control; each item's caption is drawn beside its control, and
// each titled group is framed around its controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraLayout.Utils;
using Padding = DevExpress.XtraLayout.Utils.Padding;

namespace DevExpress.XtraLayout.Utils
{
    /// <summary>
    /// Item sizes, constraints, paddings and spacing are only stored here, unlike DevExpress, whose
    /// layout control works out each control's position and size from them. In this stub each
    /// control stays where the designer or AddGroup put it. Arrange only shows or hides the control
    /// by its own and its parents' visibility, and puts a Label caption to its left. Changes to
    /// Text, Visibility, Control or an item list trigger Arrange unless a BeginInit or BeginUpdate
    /// count is open. OnPaint frames each bordered group with a plain rectangle.
    /// </summary>
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
    public struct Padding
    {
        public Padding(int all) { Left = Right = Top = Bottom = all; }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }
}

namespace DevExpress.XtraLayout.Converter
{
    public class LayoutConverter : Component
    {
        public LayoutConverter() { }
        public LayoutConverter(IContainer container) { container.Add(this); }
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }

    /// <summary>
    /// This stub holds only the rectangle and has no customization form, while DevExpress opens one
    /// so users can rearrange the layout at runtime.
    /// </summary>
    public class OptionsCustomizationForm { public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; } }

    public abstract class BaseLayoutItem : Component, ISupportInitialize
    {
        string text;
        LayoutVisibility visibility;
        internal LayoutControlGroup ParentGroup;
        public string Name { get; set; }
        public string Text { get => text; set { text = value; Changed(); } }
        public string CustomizationFormText { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size TextSize { get; set; }
        public bool TextVisible { get; set; } = true;
        public Padding Padding { get; set; }
        public Padding Spacing { get; set; }
        public Size MaxSize { get; set; }
        public Size MinSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public bool AllowHotTrack { get; set; }
        public object Tag { get; set; }
        public ContentAlignment ControlAlignment { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; Changed(); } }
        internal virtual LayoutControl Owner => ParentGroup?.Owner;
        internal bool Shown => visibility != LayoutVisibility.Never && (ParentGroup == null || ParentGroup.Shown);
        protected void Changed() => Owner?.Arrange();
        public void BeginInit() { }
        public void EndInit() { Owner?.Arrange(); }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        internal Label Caption;
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layout, Control control) { Control = control; }
        public Control Control { get => control; set { control = value; Changed(); } }
    }

    public class EmptySpaceItem : BaseLayoutItem { }

    public class LayoutGroupItemCollection : ItemList<BaseLayoutItem> { }

    public class LayoutControlGroup : BaseLayoutItem
    {
        internal LayoutControl RootOf;
        public LayoutControlGroup()
        {
            Items.Changed = () => { foreach (var i in Items) i.ParentGroup = this; Changed(); };
        }
        internal override LayoutControl Owner => RootOf ?? ParentGroup?.Owner;
        public LayoutGroupItemCollection Items { get; } = new LayoutGroupItemCollection();
        public bool GroupBordersVisible { get; set; } = true;
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        public BaseLayoutItem AddItem(BaseLayoutItem item) { Items.Add(item); return item; }
        public LayoutControlItem AddItem(string text, Control control)
        {
            var item = new LayoutControlItem { Text = text, Control = control };
            Items.Add(item); return item;
        }
        internal IEnumerable<BaseLayoutItem> All()
        {
            foreach (var i in Items)
            {
                yield return i;
                if (i is LayoutControlGroup g) foreach (var j in g.All()) yield return j;
            }
        }
    }

    public class LayoutControl : Panel, ISupportInitialize
    {
        LayoutControlGroup root;
        int initializing;
        public LayoutControl() { }
        public LayoutControlGroup Root { get => root; set { root = value; if (value != null) value.RootOf = this; Arrange(); } }
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public void BeginInit() { initializing++; }
        public void EndInit() { initializing--; Arrange(); }
        public void BeginUpdate() { initializing++; }
        public void EndUpdate() { initializing--; Arrange(); }
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); Arrange(); }

        /// <summary>Every item and group under the root.</summary>
        public List<BaseLayoutItem> Items => root == null ? new List<BaseLayoutItem>() : new List<BaseLayoutItem>(root.All());

        /// <summary>Removes every item and its control.</summary>
        public void Clear()
        {
            foreach (var item in Items)
                if (item is LayoutControlItem li) { if (li.Control != null) { Controls.Remove(li.Control); li.Control.Dispose(); } if (li.Caption != null) { Controls.Remove(li.Caption); li.Caption.Dispose(); } }
            if (root == null) Root = new LayoutControlGroup();
            root.Items.ClearSilently();
            AutoScroll = true;
            Invalidate();
        }

        /// <summary>Adds a group made in code: its items are stacked under what is there, caption left, control right.</summary>
        public LayoutControlGroup AddGroup(LayoutControlGroup group)
        {
            if (root == null) Root = new LayoutControlGroup();
            int y = 8;
            foreach (Control c in Controls) if (c.Visible) y = Math.Max(y, c.Bottom + 8);
            y += 22;
            int captionWidth = 10;
            foreach (var i in group.All()) if (i is LayoutControlItem li && li.TextVisible && !string.IsNullOrEmpty(li.Text)) captionWidth = Math.Max(captionWidth, TextRenderer.MeasureText(li.Text, Font).Width);
            initializing++;
            foreach (var i in group.All())
                if (i is LayoutControlItem li && li.Control != null)
                {
                    bool memo = li.Control is MemoEdit;
                    li.TextSize = new Size(captionWidth, 13);
                    li.Control.SetBounds(captionWidth + 18, y, Math.Max(120, ClientSize.Width - captionWidth - 36), memo ? 60 : 22);
                    li.Control.Anchor = AnchorStyles.Left | AnchorStyles.Top | AnchorStyles.Right;
                    Controls.Add(li.Control);
                    y += memo ? 66 : 28;
                }
            root.Items.Add(group);
            initializing--;
            Arrange();
            return group;
        }

        /// <summary>Shows or hides each item's control and puts its caption to its left.</summary>
        internal void Arrange()
        {
            if (initializing > 0 || root == null) return;
            foreach (var item in root.All())
            {
                if (!(item is LayoutControlItem li) || li.Control == null) continue;
                bool shown = li.Shown;
                if (li.Control.Parent == this || li.Control.Parent == null) li.Control.Visible = shown;
                bool caption = shown && li.TextVisible && !string.IsNullOrEmpty(li.Text);
                if (!caption) { if (li.Caption != null) li.Caption.Visible = false; continue; }
                if (li.Caption == null) { li.Caption = new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft }; Controls.Add(li.Caption); }
                int width = li.TextSize.Width > 0 ? li.TextSize.Width : TextRenderer.MeasureText(li.Text, Font).Width;
                li.Caption.Text = li.Text;
                li.Caption.SetBounds(Math.Max(0, li.Control.Left - width - 5), li.Control.Top, width + 4, Math.Max(li.Control.Height, 18));
                li.Caption.Visible = true;
            }
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (root == null) return;
            foreach (var item in root.All())
            {
                if (!(item is LayoutControlGroup g) || !g.GroupBordersVisible || !g.Shown) continue;
                Rectangle r = Rectangle.Empty;
                foreach (var i in g.All())
                    if (i is LayoutControlItem li && li.Control != null && li.Control.Visible)
                    {
                        var b = li.Control.Bounds;
                        if (li.Caption != null && li.Caption.Visible) b = Rectangle.Union(b, li.Caption.Bounds);
                        r = r.IsEmpty ? b : Rectangle.Union(r, b);
                    }
                if (r.IsEmpty) continue;
                // A thin system pen frames the group and its caption is drawn at the frame's top
                // left, not with DevExpress's skinned group painting. The frame covers only
                // visible controls and captions, so a group that has none is not drawn.
                r.Inflate(4, 4); r.Y -= 14; r.Height += 14;
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
                if (g.TextVisible && !string.IsNullOrEmpty(g.Text))
                    TextRenderer.DrawText(e.Graphics, g.Text, g.AppearanceGroup.Font ?? Font, new Point(r.X + 4, r.Y + 1), ForeColor);
            }
        }
    }
}
