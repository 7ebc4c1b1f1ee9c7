// Stand-in for the DevExpress WinForms suite, which no registry serves: the bar manager. Its main
// menu becomes a MenuStrip and its status bar a StatusStrip; a click raises ItemClick with the
// BarManager as sender and PressedLink set to the clicked link.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    public enum BarCanDockStyle { Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarItemEventFireMode { Default, Immediate, Postponed }
    [Flags] public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8 }

    public class BarItemLink
    {
        internal BarItemLink(BarItem item) { Item = item; }
        public BarItem Item { get; }
        public string Caption => Item.Caption;
    }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class BarItemImageOptions
    {
        internal Action Changed;
        Image image;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
    }

    public class BarItem : Component
    {
        string caption;
        BarItemVisibility visibility;
        bool enabled = true;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();
        public BarItem() { ImageOptions.Changed = Update; }
        public BarManager Manager { get; set; }
        public string Name { get; set; }
        public int Id { get; set; }
        public object Tag { get; set; }
        public string Description { get; set; }
        public string Caption { get => caption; set { caption = value; Update(); } }
        public bool Enabled { get => enabled; set { enabled = value; Update(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Update(); } }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public event ItemClickEventHandler ItemClick;

        internal virtual void Update()
        {
            foreach (var v in Views)
            {
                v.Text = caption;
                v.Image = ImageOptions.Image;
                v.Enabled = enabled;
                // Only Never hides the views in this stub, so an OnlyInCustomizing item stays on
                // screen at run time, unlike DevExpress, where such an item shows only while the
                // bars are being customized.
                v.Visible = visibility != BarItemVisibility.Never;
            }
        }
        internal virtual ToolStripItem CreateView(bool inMenu)
        {
            var v = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            v.Click += (s, e) => PerformClick();
            return v;
        }
        public void PerformClick() => RaiseClick(new BarItemLink(this));
        protected virtual void RaiseClick(BarItemLink link)
        {
            if (Manager != null) Manager.PressedLink = link;
            ItemClick?.Invoke((object)Manager ?? this, new ItemClickEventArgs(this, link));
        }
    }

    public class BarButtonItem : BarItem
    {
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Manager = manager; Caption = caption; }
    }

    public class BarCheckItem : BarItem
    {
        bool isChecked;
        public bool Checked
        {
            get => isChecked;
            set { if (isChecked == value) return; isChecked = value; Update(); CheckedChanged?.Invoke((object)Manager ?? this, new ItemClickEventArgs(this, new BarItemLink(this))); }
        }
        public event ItemClickEventHandler CheckedChanged;
        protected override void RaiseClick(BarItemLink link) { Checked = !Checked; base.RaiseClick(link); }
        internal override void Update()
        {
            base.Update();
            foreach (var v in Views) if (v is ToolStripMenuItem m) m.Checked = isChecked; else if (v is ToolStripButton b) b.Checked = isChecked;
        }
    }

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        /// <summary>
        /// The user-defined flags, caption, visibility and most-recently-used flag are dropped in
        /// this stub. DevExpress keeps them on the link, so a caption or hidden state given here
        /// has no effect.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool visible, bool mostRecentlyUsed, int width)
        { Item = item; BeginGroup = beginGroup; Width = width; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
        public int Width { get; }
    }

    public class LinksInfo : List<LinkPersistInfo> { }

    public class BarSubItem : BarItem
    {
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        internal override ToolStripItem CreateView(bool inMenu)
        {
            var m = new ToolStripMenuItem();
            BarManager.Fill(m.DropDownItems, LinksPersistInfo, true);
            return m;
        }
    }

    /// <summary>An editor in a bar: the radio group shows as one button per choice.</summary>
    public class BarEditItem : BarItem
    {
        object value;
        public RepositoryItem Edit { get; set; }
        public int EditWidth { get; set; }
        public BarItemEventFireMode ItemClickFireMode { get; set; }
        public object EditValue
        {
            get => value;
            set { if (Equals(this.value, value)) return; this.value = value; Update(); EditValueChanged?.Invoke(this, EventArgs.Empty); }
        }
        public event EventHandler EditValueChanged;
        internal override ToolStripItem CreateView(bool inMenu)
        {
            var host = new ToolStripDropDownButton();
            // Only a radio group editor gets choices here. Any other editor yields an empty
            // drop-down button whose text is the caption and value, unlike DevExpress, which hosts
            // the editor itself in the bar.
            if (Edit is RepositoryItemRadioGroup rg)
                foreach (var choice in rg.Items)
                {
                    var c = choice;
                    var mi = new ToolStripMenuItem(c.Description);
                    mi.Click += (s, e) =>
                    {
                        if (Equals(EditValue, c.Value)) return;
                        EditValue = c.Value;
                        rg.RaiseEditValueChanged(this);
                    };
                    host.DropDownItems.Add(mi);
                }
            return host;
        }
        internal override void Update()
        {
            base.Update();
            string shown = Convert.ToString(value);
            if (Edit is RepositoryItemRadioGroup rg)
                foreach (var c in rg.Items) if (Equals(c.Value, value)) shown = c.Description;
            foreach (var v in Views) v.Text = Caption + ": " + shown;
        }
    }

    public class BarOptions
    {
        public bool MultiLine { get; set; }
        public bool UseWholeRow { get; set; }
        public bool AllowQuickCustomization { get; set; }
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawDragBorder { get; set; }
    }

    public class Bar
    {
        public Bar() { }
        public Bar(BarManager manager) { }
        public string BarName { get; set; }
        public string Text { get; set; }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; }
        public BarCanDockStyle CanDockStyle { get; set; }
        public BarOptions OptionsBar { get; } = new BarOptions();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
    }

    /// <summary>The strips dock themselves, so the dock areas take no room.</summary>
    public class BarDockControl : Control
    {
        public BarDockControl() { Visible = false; }
        public BarManager Manager { get; set; }
    }

    public class BarManager : Component, ISupportInitialize
    {
        public BarManager() { }
        public BarManager(IContainer container) { container.Add(this); }
        public Control Form { get; set; }
        public List<Bar> Bars { get; } = new List<Bar>();
        public ItemList<BarItem> Items { get; } = new ItemList<BarItem>();
        public List<BarDockControl> DockControls { get; } = new List<BarDockControl>();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        public BarItemLink PressedLink { get; internal set; }

        public void BeginInit() { }

        /// <summary>Builds the menu strip and status strip once the designer has set everything.</summary>
        public void EndInit()
        {
            foreach (var item in Items) item.Manager = this;
            if (Form == null) return;
            foreach (var bar in Bars)
            {
                ToolStrip strip = bar == StatusBar ? new StatusStrip() : bar == MainMenu ? (ToolStrip)new MenuStrip() : new ToolStrip();
                // Only Bottom docks at the bottom. Left and Right bars are placed at the top in
                // this stub, unlike DevExpress, which docks a bar on the side its DockStyle names.
                strip.Dock = bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : DockStyle.Top;
                strip.Text = bar.Text;
                Fill(strip.Items, bar.LinksPersistInfo, strip is MenuStrip);
                Form.Controls.Add(strip);
                if (strip is MenuStrip m && Form is Form f) f.MainMenuStrip = m;
            }
        }

        internal static void Fill(ToolStripItemCollection target, LinksInfo links, bool inMenu)
        {
            foreach (var link in links)
            {
                if (link.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                var view = link.Item.CreateView(inMenu);
                link.Item.Views.Add(view);
                target.Add(view);
                link.Item.Update();
            }
        }
    }
}

namespace DevExpress.XtraBars.Alerter
{
    /// <summary>Shows each alert as a small window in the screen's corner for AutoFormDelay ms.</summary>
    public class AlertControl : Component
    {
        public AlertControl() { }
        public AlertControl(IContainer container) { container.Add(this); }
        public int AutoFormDelay { get; set; } = 7000;
        public DevExpress.Utils.DefaultBoolean ShowPinButton { get; set; }
        public void Show(Form owner, string caption, string text)
        {
            var f = new Form { Text = caption, FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, Size = new Size(300, 120), StartPosition = FormStartPosition.Manual, TopMost = true };
            f.Controls.Add(new Label { Text = text, Dock = DockStyle.Fill, Padding = new Padding(8) });
            var area = Screen.PrimaryScreen.WorkingArea;
            f.Location = new Point(area.Right - f.Width - 8, area.Bottom - f.Height - 8);
            var t = new Timer { Interval = Math.Max(1, AutoFormDelay) };
            t.Tick += (s, e) => { t.Dispose(); f.Close(); };
            f.Show(owner); t.Start();
        }
    }
}

namespace DevExpress.XtraBars.Docking2010.Views.Tabbed { internal static class Placeholder { } }
