// Stands in for the DevExpress WinForms controls: DevExpress.XtraNavBar (NavBarControl with groups,
// items and links, LinkClicked, CalcHitInfo), a Windows Forms control that draws collapsible
// group headers with their item links and raises the events on a user's click.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraNavBar
{
    /// <summary>
    /// Imitates the DevExpress XtraNavBar side bar: groups own item links, every change calls
    /// Relayout, which stacks visible headers and links as rows, and painting, hit testing and
    /// clicks read those rows. It draws one fixed look, with no view styles or skins, unlike
    /// DevExpress, which offers several painting styles.
    /// </summary>
    public enum NavBarHitTest { None, GroupCaption, GroupCaptionButton, Link, LinkCaption, LinkImage, GroupClient, UpButton, DownButton }

    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; }
    }

    public abstract class NavElement : Component
    {
        string caption = "";
        bool visible = true;
        internal NavBarControl NavBar;
        public string Caption { get => caption; set { caption = value ?? ""; NavBar?.Relayout(); } }
        public bool Visible { get => visible; set { visible = value; NavBar?.Relayout(); } }
        public object Tag { get; set; }
        public int SmallImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
        public override string ToString() => Caption;
    }

    public class NavBarItem : NavElement
    {
        bool enabled = true;
        public NavBarItem() { }
        public NavBarItem(string caption) { Caption = caption; }
        public bool Enabled { get => enabled; set { enabled = value; NavBar?.Relayout(); } }
    }

    public class NavBarItemLink
    {
        internal NavBarItemLink(NavBarItem item, NavBarGroup group) { Item = item; Group = group; }
        public NavBarItem Item { get; }
        public NavBarGroup Group { get; }
        public string Caption => Item.Caption;
        public bool Visible => Item.Visible;
        public bool Enabled => Item.Enabled;
        public NavBarControl NavBar => Group?.NavBar;
    }

    public class NavLinkCollection : IEnumerable<NavBarItemLink>
    {
        readonly NavBarGroup group;
        readonly List<NavBarItemLink> links = new List<NavBarItemLink>();
        internal NavLinkCollection(NavBarGroup g) { group = g; }
        public NavBarItemLink Add(NavBarItem item)
        {
            var link = new NavBarItemLink(item, group);
            links.Add(link);
            if (group.NavBar != null && !group.NavBar.Items.Contains(item)) group.NavBar.Items.Add(item);
            group.NavBar?.Relayout();
            return link;
        }
        public void Clear() { links.Clear(); group.NavBar?.Relayout(); }
        public void Remove(NavBarItemLink link) { links.Remove(link); group.NavBar?.Relayout(); }
        public int Count => links.Count;
        public NavBarItemLink this[int index] => links[index];
        public IEnumerator<NavBarItemLink> GetEnumerator() => links.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => links.GetEnumerator();
        internal void RemoveItem(NavBarItem item) => links.RemoveAll(l => l.Item == item);
    }

    public class NavBarGroup : NavElement
    {
        bool expanded = true;
        public NavBarGroup() { ItemLinks = new NavLinkCollection(this); }
        public NavBarGroup(string caption) : this() { Caption = caption; }
        public NavLinkCollection ItemLinks { get; }
        public bool Expanded { get => expanded; set { expanded = value; NavBar?.Relayout(); } }
    }

    public class NavGroupCollection : IEnumerable<NavBarGroup>
    {
        readonly NavBarControl owner;
        readonly List<NavBarGroup> groups = new List<NavBarGroup>();
        internal NavGroupCollection(NavBarControl o) { owner = o; }
        public NavBarGroup Add() { var g = new NavBarGroup(); Add(g); return g; }
        public NavBarGroup Add(NavBarGroup group) { group.NavBar = owner; groups.Add(group); foreach (var l in group.ItemLinks) if (!owner.Items.Contains(l.Item)) owner.Items.Add(l.Item); owner.Relayout(); return group; }
        public void AddRange(NavBarGroup[] items) { foreach (var g in items) Add(g); }
        public void Clear() { groups.Clear(); owner.Relayout(); }
        public void Remove(NavBarGroup g) { groups.Remove(g); owner.Relayout(); }
        public int Count => groups.Count;
        public NavBarGroup this[int index] => groups[index];
        public NavBarGroup this[string caption] => groups.FirstOrDefault(g => g.Caption == caption);
        public IEnumerator<NavBarGroup> GetEnumerator() => groups.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => groups.GetEnumerator();
    }

    public class NavItemCollection : IEnumerable<NavBarItem>
    {
        readonly NavBarControl owner;
        readonly List<NavBarItem> items = new List<NavBarItem>();
        internal NavItemCollection(NavBarControl o) { owner = o; }
        public NavBarItem Add() { var i = new NavBarItem(); Add(i); return i; }
        public NavBarItem Add(NavBarItem item) { item.NavBar = owner; if (!items.Contains(item)) items.Add(item); owner.Relayout(); return item; }
        public void AddRange(NavBarItem[] list) { foreach (var i in list) Add(i); }
        public bool Contains(NavBarItem item) => items.Contains(item);
        /// <summary>Removes every item and with them their links in the groups.</summary>
        public void Clear()
        {
            foreach (var g in owner.Groups) foreach (var i in items) g.ItemLinks.RemoveItem(i);
            items.Clear();
            owner.Relayout();
        }
        public int Count => items.Count;
        public NavBarItem this[int index] => items[index];
        public IEnumerator<NavBarItem> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class NavBarHitInfo
    {
        public NavBarHitTest HitTest { get; internal set; }
        public NavBarGroup Group { get; internal set; }
        public NavBarItemLink Link { get; internal set; }
        internal bool InGroupCaption => HitTest == NavBarHitTest.GroupCaption || HitTest == NavBarHitTest.GroupCaptionButton;
    }

    public class NavBarAppearances
    {
        public AppearanceObject Background { get; } = new AppearanceObject();
        public AppearanceObject GroupHeader { get; } = new AppearanceObject();
        public AppearanceObject GroupHeaderActive { get; } = new AppearanceObject();
        public AppearanceObject GroupHeaderHotTracked { get; } = new AppearanceObject();
        public AppearanceObject Item { get; } = new AppearanceObject();
        public AppearanceObject ItemActive { get; } = new AppearanceObject();
        public AppearanceObject ItemHotTracked { get; } = new AppearanceObject();
        public AppearanceObject ItemPressed { get; } = new AppearanceObject();
    }

    public class NavPaneOptions
    {
        public int ExpandedWidth { get; set; }
    }

    /// <summary>A side bar of collapsible groups, each listing item links; a click on a link raises LinkClicked.</summary>
    public class NavBarControl : ScrollableControl, ISupportInitialize
    {
        int updateCount;
        readonly List<(Rectangle rect, NavBarGroup group, NavBarItemLink link)> layout = new List<(Rectangle, NavBarGroup, NavBarItemLink)>();
        object hot;

        public NavBarControl()
        {
            Groups = new NavGroupCollection(this);
            Items = new NavItemCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.SupportsTransparentBackColor, true);
            AutoScroll = true;
            BackColor = SystemColors.Window;
        }

        public NavGroupCollection Groups { get; }
        public NavItemCollection Items { get; }
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        /// <summary>
        /// Painting reads only GroupHeader, GroupHeaderHotTracked, Item and ItemHotTracked here.
        /// Background, GroupHeaderActive, ItemActive and ItemPressed have no effect, and neither
        /// does any appearance's back color, unlike DevExpress, which applies them.
        /// </summary>
        public NavBarAppearances Appearance { get; } = new NavBarAppearances();
        /// <summary>
        /// ExpandedWidth changes nothing in this stub, while DevExpress uses it for the navigation
        /// pane view.
        /// </summary>
        public NavPaneOptions OptionsNavPane { get; } = new NavPaneOptions();
        public bool StoreDefaultPaintStyleName { get; set; }
        NavBarItemLink selectedLink;
        /// <summary>
        /// This stub never reads LookAndFeel, so setting a skin or style changes nothing, unlike
        /// DevExpress, where the control paints with its look-and-feel settings.
        /// </summary>
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);

        public event NavBarLinkEventHandler LinkClicked;

        /// <summary>
        /// BeginInit defers nothing here: each property or collection change during initialization
        /// still relays out at once, and EndInit only adds one more relayout.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { Relayout(); }
        public void BeginUpdate() { updateCount++; }
        public void EndUpdate() { if (updateCount > 0) updateCount--; if (updateCount == 0) Relayout(); }

        internal void Relayout()
        {
            if (updateCount > 0) return;
            layout.Clear();
            int y = 0, w = Math.Max(ClientSize.Width, 50);
            int headerH = Math.Max(HeaderFont.Height + 10, LargeImageSize().Height + 6);
            int itemH = Math.Max(ItemFont.Height + 6, SmallImageSize().Height + 4);
            foreach (var g in Groups)
            {
                if (!g.Visible) continue;
                layout.Add((new Rectangle(0, y, w, headerH), g, null));
                y += headerH + 1;
                if (!g.Expanded) continue;
                foreach (var l in g.ItemLinks)
                {
                    if (!l.Item.Visible) continue;
                    layout.Add((new Rectangle(0, y, w, itemH), g, l));
                    y += itemH;
                }
                y += 2;
            }
            AutoScrollMinSize = new Size(0, y);
            Invalidate();
        }

        Font HeaderFont => Appearance.GroupHeader.HasFont ? Appearance.GroupHeader.Font : new Font(Font, FontStyle.Bold);
        Font ItemFont => Appearance.Item.HasFont ? Appearance.Item.Font : Font;

        static Image ImageAt(object images, int index)
        {
            if (index < 0 || images == null) return null;
            if (images is ImageCollection ic) return index < ic.Images.Count ? ic.Images[index] : null;
            if (images is ImageList il) return index < il.Images.Count ? il.Images[index] : null;
            return null;
        }
        Size SmallImageSize() => SmallImages is ImageCollection ic ? ic.ImageSize : SmallImages is ImageList il ? il.ImageSize : Size.Empty;
        Size LargeImageSize() => LargeImages is ImageCollection ic ? ic.ImageSize : LargeImages is ImageList il ? il.ImageSize : Size.Empty;

        protected override void OnResize(EventArgs e) { base.OnResize(e); Relayout(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); Relayout(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            foreach (var (rect, group, link) in layout)
            {
                if (link == null)
                {
                    var a = hot == group && Appearance.GroupHeaderHotTracked.HasFont ? Appearance.GroupHeaderHotTracked : Appearance.GroupHeader;
                    using (var b = new SolidBrush(SystemColors.ControlLight)) g.FillRectangle(b, rect);
                    g.DrawRectangle(SystemPens.ControlDark, rect.X, rect.Y, rect.Width - 1, rect.Height - 1);
                    int x = rect.X + 6;
                    var img = ImageAt(LargeImages, group.LargeImageIndex) ?? ImageAt(SmallImages, group.SmallImageIndex);
                    if (img != null) { g.DrawImage(img, x, rect.Y + (rect.Height - Math.Min(img.Height, rect.Height)) / 2, Math.Min(img.Width, rect.Height), Math.Min(img.Height, rect.Height)); x += Math.Min(img.Width, rect.Height) + 4; }
                    var color = hot == group && Appearance.GroupHeaderHotTracked.HasForeColor ? Appearance.GroupHeaderHotTracked.ForeColor : Appearance.GroupHeader.HasForeColor ? Appearance.GroupHeader.ForeColor : SystemColors.ControlText;
                    TextRenderer.DrawText(g, group.Caption, hot == group && Appearance.GroupHeaderHotTracked.HasFont ? Appearance.GroupHeaderHotTracked.Font : HeaderFont,
                        new Rectangle(x, rect.Y, rect.Right - x - 20, rect.Height), color, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                    TextRenderer.DrawText(g, group.Expanded ? "\u25B2" : "\u25BC", Font, new Rectangle(rect.Right - 20, rect.Y, 18, rect.Height), SystemColors.ControlDarkDark, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
                }
                else
                {
                    int x = rect.X + 14;
                    var img = ImageAt(SmallImages, link.Item.SmallImageIndex);
                    if (img != null) { int s = Math.Min(img.Height, rect.Height - 2); g.DrawImage(img, x, rect.Y + (rect.Height - s) / 2, s, s); x += s + 4; }
                    bool isHot = hot == link;
                    if (selectedLink == link) using (var b = new SolidBrush(Color.FromArgb(40, SystemColors.Highlight))) g.FillRectangle(b, rect);
                    var a = isHot ? Appearance.ItemHotTracked : Appearance.Item;
                    var font = a.HasFont ? a.Font : ItemFont;
                    var color = !link.Item.Enabled ? SystemColors.GrayText : a.HasForeColor ? a.ForeColor : Appearance.Item.HasForeColor ? Appearance.Item.ForeColor : SystemColors.ControlText;
                    TextRenderer.DrawText(g, link.Caption, font, new Rectangle(x, rect.Y, rect.Right - x, rect.Height), color, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                }
            }
        }

        /// <summary>What lies under a point given in client coordinates.</summary>
        public NavBarHitInfo CalcHitInfo(Point pt)
        {
            // This stub reports only None, GroupCaption or LinkCaption. It never gives
            // GroupCaptionButton, Link, LinkImage, GroupClient, UpButton or DownButton, while
            // DevExpress tells, for example, a link's image from its caption and a group's button
            // from its caption.
            var info = new NavBarHitInfo { HitTest = NavBarHitTest.None };
            var p = new Point(pt.X - AutoScrollPosition.X, pt.Y - AutoScrollPosition.Y);
            foreach (var (rect, group, link) in layout)
            {
                if (!rect.Contains(p)) continue;
                info.Group = group;
                info.Link = link;
                info.HitTest = link == null ? NavBarHitTest.GroupCaption : NavBarHitTest.LinkCaption;
                return info;
            }
            return info;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            var hi = CalcHitInfo(e.Location);
            object now = hi.Link ?? (object)(hi.InGroupCaption ? hi.Group : null);
            if (now != hot) { hot = now; Cursor = hi.Link != null ? Cursors.Hand : Cursors.Default; Invalidate(); }
        }

        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); if (hot != null) { hot = null; Invalidate(); } }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Button != MouseButtons.Left) return;
            var hi = CalcHitInfo(e.Location);
            if (hi.InGroupCaption && hi.Group != null)
            {
                hi.Group.Expanded = !hi.Group.Expanded;
            }
            else if (hi.Link != null && hi.Link.Item.Enabled)
            {
                selectedLink = hi.Link;
                Invalidate();
                LinkClicked?.Invoke(this, new NavBarLinkEventArgs(hi.Link));
            }
        }
    }
}
