// Stand-in for the DevExpress WinForms suite, which no registry serves: the navigation bar, drawn
// as a column of group headers and clickable links.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraNavBar.ViewInfo
{
    /// <summary>
    /// Every change to a group, item or list rebuilds the whole bar as child Labels and LinkLabels
    /// stacked top to bottom. DevExpress instead paints groups and links itself in the chosen view.
    /// View, ActiveGroup and OptionsNavPane are only stored and change nothing on screen.
    /// </summary>
    public class SkinNavigationPaneViewInfoRegistrator { }
}

namespace DevExpress.XtraNavBar
{
    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; }
    }
    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public class NavBarItem : Component
    {
        string caption; bool enabled = true;
        internal NavBarControl NavBar;
        public NavBarItem() { }
        public NavBarItem(string caption) { this.caption = caption; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Caption { get => caption; set { caption = value; NavBar?.Rebuild(); } }
        public bool Enabled { get => enabled; set { enabled = value; NavBar?.Rebuild(); } }
        public event NavBarLinkEventHandler LinkClicked;
        internal void RaiseLinkClicked(NavBarItemLink link) => LinkClicked?.Invoke(this, new NavBarLinkEventArgs(link));
    }

    public class NavBarItemLink
    {
        public NavBarItemLink(NavBarItem item) { Item = item; }
        public NavBarItem Item { get; }
        public string Caption => Item.Caption;
    }

    public class NavLinkCollection : ItemList<NavBarItemLink>
    {
        public NavBarItemLink Add(NavBarItem item) { var l = new NavBarItemLink(item); Add(l); return l; }
    }

    public class NavBarGroup : Component
    {
        string caption; bool visible = true, expanded = true;
        internal NavBarControl NavBar;
        public NavBarGroup() { ItemLinks.Changed = () => NavBar?.Rebuild(); }
        public NavBarGroup(string caption) : this() { this.caption = caption; }
        public string Name { get; set; }
        public string Caption { get => caption; set { caption = value; NavBar?.Rebuild(); } }
        public bool Visible { get => visible; set { visible = value; NavBar?.Rebuild(); } }
        public bool Expanded { get => expanded; set { expanded = value; NavBar?.Rebuild(); } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public NavLinkCollection ItemLinks { get; } = new NavLinkCollection();
    }

    public class NavGroupCollection : ItemList<NavBarGroup> { }
    public class NavItemCollection : ItemList<NavBarItem> { }

    public class OptionsNavPane { public int ExpandedWidth { get; set; } }

    public class NavBarControl : Panel, ISupportInitialize
    {
        int updating;
        public NavBarControl()
        {
            AutoScroll = true;
            BackColor = SystemColors.Window;
            Groups.Changed = Rebuild;
            Items.Changed = Rebuild;
        }
        public NavGroupCollection Groups { get; } = new NavGroupCollection();
        public NavItemCollection Items { get; } = new NavItemCollection();
        public NavBarGroup ActiveGroup { get; set; }
        /// <summary>
        /// Any value is accepted and ignored here, whereas DevExpress takes the bar's paint style
        /// from it.
        /// </summary>
        public object View { get; set; }
        public OptionsNavPane OptionsNavPane { get; } = new OptionsNavPane();
        public event NavBarLinkEventHandler LinkClicked;
        public void BeginInit() { updating++; }
        public void EndInit() { updating--; Rebuild(); }
        public void BeginUpdate() { updating++; }
        public void EndUpdate() { updating--; Rebuild(); }

        /// <summary>Lays out every visible group: a bold header (click folds it) and its links.</summary>
        internal void Rebuild()
        {
            if (updating > 0) return;
            SuspendLayout();
            Controls.Clear();
            int y = 4;
            foreach (var g in Groups)
            {
                g.NavBar = this;
                if (!g.Visible) continue;
                var header = new Label { Text = g.Caption, Location = new Point(2, y), AutoSize = false, Width = Math.Max(40, ClientSize.Width - 4), Height = 22, BackColor = SystemColors.ControlLight, TextAlign = ContentAlignment.MiddleLeft, Font = g.Appearance.Font ?? new Font(Font, FontStyle.Bold), Anchor = AnchorStyles.Left | AnchorStyles.Top | AnchorStyles.Right };
                var group = g;
                header.Click += (s, e) => group.Expanded = !group.Expanded;
                Controls.Add(header);
                y += 24;
                if (!g.Expanded) continue;
                foreach (var link in g.ItemLinks)
                {
                    link.Item.NavBar = this;
                    var l = new NavLink { Text = link.Caption, Location = new Point(14, y), AutoSize = true, Enabled = link.Item.Enabled, Name = link.Item.Name };
                    var clicked = link;
                    l.LinkClicked += (s, e) => OnLinkClicked(clicked);
                    Controls.Add(l);
                    y += 22;
                }
                y += 4;
            }
            ResumeLayout();
        }

        /// <summary>A link takes no focus, which stays with the open window's control.</summary>
        class NavLink : LinkLabel { public NavLink() { SetStyle(ControlStyles.Selectable, false); } }

        public void OnLinkClicked(NavBarItemLink link)
        {
            link.Item.RaiseLinkClicked(link);
            LinkClicked?.Invoke(this, new NavBarLinkEventArgs(link));
        }
    }
}
