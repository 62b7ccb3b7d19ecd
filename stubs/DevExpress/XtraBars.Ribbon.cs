// Stands in for the DevExpress WinForms controls: DevExpress.XtraBars.Ribbon (RibbonControl with
// pages, groups and categories, GalleryControl with gallery groups and items, RibbonGalleryBarItem)
// and DevExpress.XtraBars.Navigation (NavigationFrame, NavigationPage), built on Windows Forms:
// a ribbon is a TabControl of pages whose groups are ToolStrips; a gallery is a panel of items.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars.Ribbon.Gallery;

namespace DevExpress.XtraBars.Ribbon
{
    public enum RibbonQuickAccessToolbarLocation { Default, Above, Below, Hidden }
    public enum ReduceOperationBehavior { Single, UntilAvailable }
    public enum ReduceOperationType { LargeButtons, SmallButtonsWithText, ButtonGroups, Gallery, CollapseGroup, CollapseItem }

    public class ReduceOperation
    {
        public ReduceOperationBehavior Behavior { get; set; }
        public string GroupName { get; set; }
        public int ItemLinkIndex { get; set; }
        public int ItemLinksCount { get; set; }
        public ReduceOperationType Operation { get; set; }
        public RibbonPageGroup Group { get; set; }
    }

    public class RibbonImageOptions
    {
        public Padding ImagePadding { get; set; }
        public Image Image { get; set; }
    }

    /// <summary>The links of a ribbon group (or the quick access toolbar).</summary>
    public class RibbonLinks : IEnumerable<LinkPersistInfo>
    {
        internal readonly List<LinkPersistInfo> list = new List<LinkPersistInfo>();
        internal Action Changed;
        public BarItemLink Add(BarItem item) => Add(new LinkPersistInfo(item));
        public BarItemLink Add(BarItem item, bool beginGroup) => Add(new LinkPersistInfo(item, beginGroup));
        public BarItemLink Add(BarItem item, string keyTip) => Add(new LinkPersistInfo(item) { KeyTip = keyTip });
        public BarItemLink Add(BarItem item, bool beginGroup, string keyTip) => Add(new LinkPersistInfo(item, beginGroup) { KeyTip = keyTip });
        BarItemLink Add(LinkPersistInfo info) { list.Add(info); Changed?.Invoke(); return new BarItemLink(info.Item, info); }
        public void AddRange(BarItem[] items) { foreach (var i in items) list.Add(new LinkPersistInfo(i)); Changed?.Invoke(); }
        public void Clear() { list.Clear(); Changed?.Invoke(); }
        public int Count => list.Count;
        public IEnumerator<LinkPersistInfo> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }

    [ToolboxItem(false), DesignTimeVisible(false)]
    public class RibbonPageGroup : Component
    {
        string text = "";
        public RibbonPageGroup() { ItemLinks.Changed = () => Page?.Ribbon?.RebuildLater(); }
        public RibbonPageGroup(string text) : this() { Text = text; }
        public RibbonPage Page { get; internal set; }
        public string Name { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; Page?.Ribbon?.RebuildLater(); } }
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public RibbonLinks ItemLinks { get; } = new RibbonLinks();
        /// <summary>
        /// CaptionButtonVisible and AllowTextClipping are stored but never used. Build draws each
        /// group caption as a plain label with no caption button, whereas DevExpress can show a
        /// button in the group caption.
        /// </summary>
        public DefaultBoolean CaptionButtonVisible { get; set; } = DefaultBoolean.Default;
        public bool AllowTextClipping { get; set; } = true;
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
    }

    public class RibbonPageGroupCollection : List<RibbonPageGroup>
    {
        readonly RibbonPage page;
        internal RibbonPageGroupCollection(RibbonPage p) { page = p; }
        public new void Add(RibbonPageGroup g) { g.Page = page; base.Add(g); page.Ribbon?.RebuildLater(); }
        public new void AddRange(IEnumerable<RibbonPageGroup> groups) { foreach (var g in groups) Add(g); }
        public RibbonPageGroup this[string text] => this.FirstOrDefault(g => g.Text == text || g.Name == text);
        public new RibbonPageGroup this[int index] => base[index];
    }

    [ToolboxItem(false), DesignTimeVisible(false)]
    public class RibbonPage : Component
    {
        string text = "";
        bool visible = true;
        public RibbonPage() { Groups = new RibbonPageGroupCollection(this); }
        public RibbonPage(string text) : this() { Text = text; }
        public RibbonControl Ribbon { get; internal set; }
        public RibbonPageCategory Category { get; internal set; }
        public string Name { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; Ribbon?.RebuildLater(); } }
        public bool Visible { get => visible; set { visible = value; Ribbon?.RebuildLater(); } }
        public object Tag { get; set; }
        public RibbonPageGroupCollection Groups { get; }
        /// <summary>
        /// ReduceOperations are only stored here, and Build never reads them. DevExpress applies
        /// them to shrink groups step by step as the ribbon gets narrower.
        /// </summary>
        public List<ReduceOperation> ReduceOperations { get; } = new List<ReduceOperation>();
        public RibbonImageOptions ImageOptions { get; } = new RibbonImageOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class RibbonPageCollection : List<RibbonPage>
    {
        readonly RibbonControl ribbon;
        readonly RibbonPageCategory category;
        internal RibbonPageCollection(RibbonControl r, RibbonPageCategory c) { ribbon = r; category = c; }
        public new void Add(RibbonPage p)
        {
            p.Category = category;
            base.Add(p);
            var r = ribbon ?? category?.Ribbon;
            if (r != null) { p.Ribbon = r; r.RebuildLater(); }
        }
        public new void AddRange(IEnumerable<RibbonPage> pages) { foreach (var p in pages) Add(p); }
        public RibbonPage this[string text] => this.FirstOrDefault(p => p.Text == text || p.Name == text);
        public new RibbonPage this[int index] => base[index];
    }

    /// <summary>A set of contextual pages; shown like the other pages here.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class RibbonPageCategory : Component
    {
        RibbonControl ribbon;
        public RibbonPageCategory() { Pages = new RibbonPageCollection(null, this); }
        public RibbonPageCategory(string text, Color color) : this() { Text = text; Color = color; }
        public RibbonControl Ribbon
        {
            get => ribbon;
            internal set { ribbon = value; foreach (var p in Pages) p.Ribbon = value; }
        }
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public Color Color { get; set; }
        public bool Visible { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public RibbonPageCollection Pages { get; }
    }

    public class RibbonPageCategoryCollection : List<RibbonPageCategory>
    {
        readonly RibbonControl ribbon;
        internal RibbonPageCategoryCollection(RibbonControl r) { ribbon = r; }
        public new void Add(RibbonPageCategory c) { c.Ribbon = ribbon; base.Add(c); ribbon.RebuildLater(); }
        public new void AddRange(IEnumerable<RibbonPageCategory> cats) { foreach (var c in cats) Add(c); }
    }

    /// <summary>A ribbon: a row of page tabs, each page showing its groups of bar item links.</summary>
    public class RibbonControl : Control, ISupportInitialize
    {
        int initCount;
        bool pending = true;
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };

        public RibbonControl()
        {
            Pages = new RibbonPageCollection(this, null);
            PageCategories = new RibbonPageCategoryCollection(this);
            Items = new BarItems(this);
            Dock = DockStyle.Top;
            Height = 150;
            Controls.Add(tabs);
            ExpandCollapseItem = new BarButtonItem { Name = "ExpandCollapseItem", Caption = "Expand/Collapse" };
            ExpandCollapseItem.ItemClick += (s, e) => Minimized = !Minimized;
        }

        public RibbonPageCollection Pages { get; }
        public RibbonPageCategoryCollection PageCategories { get; }
        public BarItems Items { get; }
        public DevExpress.XtraEditors.Repository.RepositoryItemCollection RepositoryItems { get; } = new DevExpress.XtraEditors.Repository.RepositoryItemCollection();
        public BarAndDockingController Controller { get; set; }
        public RibbonImageOptions EmptyAreaImageOptions { get; } = new RibbonImageOptions();
        public BarButtonItem ExpandCollapseItem { get; }
        public int MaxItemId { get; set; }
        public int OptionsMenuMinWidth { get; set; }
        public bool ShowQatLocationSelector { get; set; } = true;
        /// <summary>
        /// No quick access toolbar is drawn in this stub, so ToolbarLocation and
        /// ShowQatLocationSelector have no effect. In DevExpress they place that toolbar above or
        /// below the ribbon or hide it.
        /// </summary>
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }
        internal object Images => null;
        /// <summary>
        /// Minimized is internal here and only changes the control's Height: the ribbon is cut down
        /// to the tab row, or set back to 150. DevExpress exposes Minimized publicly and collapses
        /// the ribbon to its page headers.
        /// </summary>
        internal bool Minimized
        {
            get => tabs.Height <= tabs.ItemSize.Height + 4;
            set { Height = value ? tabs.ItemSize.Height + 8 : 150; }
        }
        internal RibbonPage SelectedPage
        {
            get => tabs.SelectedTab?.Tag as RibbonPage;
            set { foreach (TabPage tp in tabs.TabPages) if (tp.Tag == value) tabs.SelectedTab = tp; }
        }

        public event ItemClickEventHandler ItemClick;
        internal void RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) Build(); }

        internal void RebuildLater()
        {
            pending = true;
            if (initCount == 0 && IsHandleCreated) Build();
        }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (pending) Build(); }

        IEnumerable<RibbonPage> AllPages() => Pages.Concat(PageCategories.Where(c => c.Visible).SelectMany(c => c.Pages));

        /// <summary>Makes one tab per page and one ToolStrip per group (its caption under it).</summary>
        internal void Build()
        {
            pending = false;
            foreach (var item in Items) { item.Ribbon = this; item.shownLinks.Clear(); }
            var selected = SelectedPage;
            tabs.SuspendLayout();
            foreach (TabPage tp in tabs.TabPages.Cast<TabPage>().ToArray()) { tabs.TabPages.Remove(tp); tp.Dispose(); }
            var font = Controller?.AppearancesRibbon.Item.HasFont == true ? Controller.AppearancesRibbon.Item.Font : null;
            var headerFont = Controller?.AppearancesRibbon.PageHeader.HasFont == true ? Controller.AppearancesRibbon.PageHeader.Font : null;
            if (headerFont != null) tabs.Font = headerFont;
            foreach (var page in AllPages())
            {
                if (!page.Visible) continue;
                page.Ribbon = this;
                var tp = new TabPage(page.Text) { Tag = page, Name = page.Name };
                var flow = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false, AutoScroll = true, Padding = new Padding(2) };
                foreach (var group in page.Groups)
                {
                    if (!group.Visible) continue;
                    // a group: its links in up to three rows (one ToolStrip each), its caption under them
                    foreach (var info in group.ItemLinks) if (info.Item != null) { info.Item.Ribbon = this; if (info.Item is BarLinkContainerItem c) foreach (var s in c.LinksPersistInfo) if (s.Item != null) s.Item.Ribbon = this; }
                    var all = new ToolStrip();
                    BarManager.FillItems(all.Items, group.ItemLinks, false);
                    var items = all.Items.Cast<ToolStripItem>().ToList();
                    all.Items.Clear();
                    all.Dispose();
                    int perRow = Math.Max(1, (items.Count + 2) / 3);
                    var box = new FlowLayoutPanel { FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Margin = new Padding(2, 2, 6, 2), BorderStyle = BorderStyle.FixedSingle };
                    for (int r = 0; r * perRow < items.Count && r < 3; r++)
                    {
                        var row = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.None, AutoSize = true, ShowItemToolTips = true, CanOverflow = false, Margin = Padding.Empty, BackColor = Color.Transparent };
                        if (font != null) row.Font = font;
                        var part = items.Skip(r * perRow).Take(r == 2 ? items.Count : perRow).Where((it, i) => !(i == 0 && it is ToolStripSeparator)).ToArray();
                        row.Items.AddRange(part);
                        box.Controls.Add(row);
                    }
                    foreach (var info in group.ItemLinks) info.Item?.Sync();
                    var caption = new Label { Text = group.Text, AutoSize = true, Margin = new Padding(4, 2, 4, 2), ForeColor = SystemColors.GrayText };
                    if (Controller?.AppearancesRibbon.PageGroupCaption.HasFont == true) caption.Font = Controller.AppearancesRibbon.PageGroupCaption.Font;
                    box.Controls.Add(caption);
                    flow.Controls.Add(box);
                }
                tp.Controls.Add(flow);
                tabs.TabPages.Add(tp);
            }
            tabs.ResumeLayout(true);
            if (selected != null) SelectedPage = selected;
            foreach (var item in Items) item.Sync();
            foreach (var page in AllPages()) foreach (var g in page.Groups) foreach (var i in g.ItemLinks) i.Item?.Sync();
        }
    }

    // ----- galleries -----

    public delegate void GalleryItemClickEventHandler(object sender, GalleryItemClickEventArgs e);
    public class GalleryItemClickEventArgs : EventArgs
    {
        public GalleryItemClickEventArgs(GalleryItem item, BaseGallery gallery) { Item = item; Gallery = gallery; }
        public GalleryItem Item { get; }
        public BaseGallery Gallery { get; }
    }
    public delegate void GalleryItemEventHandler(object sender, GalleryItemEventArgs e);
    public class GalleryItemEventArgs : EventArgs
    {
        public GalleryItemEventArgs(GalleryItem item, BaseGallery gallery) { Item = item; Gallery = gallery; }
        public GalleryItem Item { get; }
        public BaseGallery Gallery { get; }
    }

    public class GalleryItemImageOptions
    {
        internal GalleryItem Owner;
        Image image;
        public Image Image { get => image; set { image = value; Owner?.Changed(); } }
        /// <summary>
        /// ImageIndex is ignored when painting, and only ImageOptions.Image is drawn. DevExpress
        /// can take an item's image from the gallery's image list by this index.
        /// </summary>
        public int ImageIndex { get; set; } = -1;
    }

    public class GalleryItem
    {
        string caption = "", description = "";
        bool isChecked, visible = true, enabled = true;
        public GalleryItem() { ImageOptions = new GalleryItemImageOptions { Owner = this }; }
        public GalleryItem(Image image, string caption, string description) : this() { ImageOptions.Image = image; this.caption = caption ?? ""; this.description = description ?? ""; }
        /// <summary>A copy of another item.</summary>
        public GalleryItem(GalleryItem source) : this()
        {
            if (source == null) return;
            ImageOptions.Image = source.ImageOptions.Image;
            caption = source.caption; description = source.description; Tag = source.Tag; Hint = source.Hint;
            isChecked = source.isChecked; visible = source.visible; enabled = source.enabled;
        }
        internal GalleryItemGroup Group;
        internal BaseGallery Gallery => Group?.Gallery;
        public GalleryItemImageOptions ImageOptions { get; }
        public Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public string Description { get => description; set { description = value ?? ""; Changed(); } }
        public string Hint { get; set; }
        public object Tag { get; set; }
        public bool Visible { get => visible; set { visible = value; Group?.Gallery?.Refresh(); } }
        public bool Enabled { get => enabled; set { enabled = value; Changed(); } }
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                var g = Gallery;
                if (value && g != null) g.UncheckOthers(this);
                Changed();
                g?.RaiseItemCheckedChanged(this);
            }
        }
        internal void Changed() { Group?.Gallery?.Invalidate(this); }
        public override string ToString() => caption;
    }

    public class GalleryItemCollection : IEnumerable<GalleryItem>
    {
        readonly GalleryItemGroup group;
        readonly List<GalleryItem> items = new List<GalleryItem>();
        internal GalleryItemCollection(GalleryItemGroup g) { group = g; }
        public int Add(GalleryItem item) { item.Group = group; items.Add(item); group.Gallery?.Refresh(); return items.Count - 1; }
        public void AddRange(GalleryItem[] list) { foreach (var i in list) { i.Group = group; items.Add(i); } group.Gallery?.Refresh(); }
        public void Insert(int index, GalleryItem item) { item.Group = group; items.Insert(index, item); group.Gallery?.Refresh(); }
        public void Remove(GalleryItem item) { items.Remove(item); group.Gallery?.Refresh(); }
        public void RemoveAt(int index) { items.RemoveAt(index); group.Gallery?.Refresh(); }
        public void Clear() { items.Clear(); group.Gallery?.Refresh(); }
        public int Count => items.Count;
        public GalleryItem this[int index] => items[index];
        public int IndexOf(GalleryItem item) => items.IndexOf(item);
        public bool Contains(GalleryItem item) => items.Contains(item);
        public IEnumerator<GalleryItem> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class GalleryItemGroup
    {
        string caption = "";
        bool visible = true;
        public GalleryItemGroup() { Items = new GalleryItemCollection(this); }
        internal BaseGallery Gallery;
        public string Caption { get => caption; set { caption = value ?? ""; Gallery?.Refresh(); } }
        public bool Visible { get => visible; set { visible = value; Gallery?.Refresh(); } }
        public object Tag { get; set; }
        public GalleryItemCollection Items { get; }
    }

    public class GalleryItemGroupCollection : IEnumerable<GalleryItemGroup>
    {
        readonly BaseGallery gallery;
        readonly List<GalleryItemGroup> groups = new List<GalleryItemGroup>();
        internal GalleryItemGroupCollection(BaseGallery g) { gallery = g; }
        public int Add(GalleryItemGroup group) { group.Gallery = gallery; groups.Add(group); gallery.Refresh(); return groups.Count - 1; }
        public void AddRange(GalleryItemGroup[] list) { foreach (var g in list) { g.Gallery = gallery; groups.Add(g); } gallery.Refresh(); }
        public void Remove(GalleryItemGroup group) { groups.Remove(group); gallery.Refresh(); }
        public void Clear() { groups.Clear(); gallery.Refresh(); }
        public int Count => groups.Count;
        public GalleryItemGroup this[int index] => groups[index];
        public IEnumerator<GalleryItemGroup> GetEnumerator() => groups.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => groups.GetEnumerator();
    }

    /// <summary>Groups of items with images; a click checks items as ItemCheckMode says.</summary>
    public class BaseGallery
    {
        internal Action RefreshView;
        internal Action<GalleryItem> InvalidateItem;
        internal object EventSender;
        public BaseGallery() { Groups = new GalleryItemGroupCollection(this); }
        public GalleryItemGroupCollection Groups { get; }
        public Size ImageSize { get; set; } = new Size(64, 64);
        public ItemCheckMode ItemCheckMode { get; set; } = ItemCheckMode.None;
        public DevExpress.Utils.Drawing.ImageLayoutMode ItemImageLayout { get; set; }
        public bool ShowItemText { get; set; }
        /// <summary>
        /// ColumnCount and RowCount are stored but never used, and items simply wrap at the panel's
        /// width. DevExpress GalleryControl uses ColumnCount to fix the number of columns.
        /// </summary>
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public BarItemAppearances ItemCaptionAppearance { get; } = new BarItemAppearances();
        public BarItemAppearances Appearance { get; } = new BarItemAppearances();

        public event GalleryItemClickEventHandler ItemClick;
        public event GalleryItemEventHandler ItemCheckedChanged;

        internal void Refresh() => RefreshView?.Invoke();
        internal void Invalidate(GalleryItem item) => InvalidateItem?.Invoke(item);
        internal void RaiseItemCheckedChanged(GalleryItem item) => ItemCheckedChanged?.Invoke(EventSender ?? this, new GalleryItemEventArgs(item, this));

        internal void UncheckOthers(GalleryItem item)
        {
            IEnumerable<GalleryItem> scope;
            switch (ItemCheckMode)
            {
                case ItemCheckMode.SingleCheck:
                case ItemCheckMode.SingleRadio: scope = Groups.SelectMany(g => g.Items); break;
                case ItemCheckMode.SingleCheckInGroup:
                case ItemCheckMode.SingleRadioInGroup: scope = item.Group?.Items ?? Enumerable.Empty<GalleryItem>(); break;
                default: return;
            }
            foreach (var other in scope.ToList()) if (other != item && other.Checked) other.Checked = false;
        }

        /// <summary>A user's click: checks or unchecks as the check mode says, then raises ItemClick.</summary>
        internal void UserClick(GalleryItem item)
        {
            if (!item.Enabled) return;
            switch (ItemCheckMode)
            {
                case ItemCheckMode.SingleRadio:
                case ItemCheckMode.SingleRadioInGroup: item.Checked = true; break;
                case ItemCheckMode.SingleCheck:
                case ItemCheckMode.SingleCheckInGroup:
                case ItemCheckMode.Multiple:
                case ItemCheckMode.MultipleInGroup: item.Checked = !item.Checked; break;
            }
            ItemClick?.Invoke(EventSender ?? this, new GalleryItemClickEventArgs(item, this));
        }
    }

    public class GalleryControlGallery : BaseGallery { }
    public class InRibbonGallery : BaseGallery { }

    /// <summary>Shows a gallery's groups (caption rows) and items (image with caption), checked items framed.</summary>
    public class GalleryControl : Control, ISupportInitialize
    {
        readonly FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, WrapContents = true };
        readonly Dictionary<GalleryItem, GalleryItemView> views = new Dictionary<GalleryItem, GalleryItemView>();
        int initCount;

        public GalleryControl()
        {
            Gallery = new GalleryControlGallery { EventSender = this };
            Gallery.RefreshView = Rebuild;
            Gallery.InvalidateItem = i => { if (views.TryGetValue(i, out var v)) v.Invalidate(); };
            Controls.Add(panel);
        }
        public GalleryControlGallery Gallery { get; }
        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; Rebuild(); }

        void Rebuild()
        {
            if (initCount > 0) return;
            panel.SuspendLayout();
            foreach (Control c in panel.Controls.Cast<Control>().ToArray()) { panel.Controls.Remove(c); c.Dispose(); }
            views.Clear();
            foreach (var group in Gallery.Groups)
            {
                if (!group.Visible) continue;
                if (!string.IsNullOrEmpty(group.Caption))
                {
                    var cap = new Label { Text = group.Caption, AutoSize = false, Height = Font.Height + 8, Width = Math.Max(100, panel.ClientSize.Width - 25), Font = new Font(Font, FontStyle.Bold), TextAlign = ContentAlignment.MiddleLeft };
                    panel.Controls.Add(cap);
                    panel.SetFlowBreak(cap, true);
                }
                GalleryItemView last = null;
                foreach (var item in group.Items)
                {
                    if (!item.Visible) continue;
                    var v = new GalleryItemView(this, item);
                    views[item] = v;
                    panel.Controls.Add(v);
                    last = v;
                }
                if (last != null) panel.SetFlowBreak(last, true);
            }
            panel.ResumeLayout(true);
        }

        internal class GalleryItemView : Control
        {
            readonly GalleryControl owner;
            readonly GalleryItem item;
            bool hot;
            public GalleryItemView(GalleryControl owner, GalleryItem item)
            {
                this.owner = owner; this.item = item;
                SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
                var g = owner.Gallery;
                int textH = g.ShowItemText ? owner.Font.Height * 2 + 4 : 0;
                Size = new Size(g.ImageSize.Width + 12, g.ImageSize.Height + 12 + textH);
                Margin = new Padding(3);
                Cursor = Cursors.Hand;
                if (!string.IsNullOrEmpty(item.Hint ?? item.Description)) new ToolTip().SetToolTip(this, item.Hint ?? item.Description);
            }
            protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); hot = true; Invalidate(); }
            protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); hot = false; Invalidate(); }
            protected override void OnMouseClick(MouseEventArgs e) { base.OnMouseClick(e); if (e.Button == MouseButtons.Left) owner.Gallery.UserClick(item); }
            protected override void OnPaint(PaintEventArgs e)
            {
                var g = e.Graphics;
                var gal = owner.Gallery;
                g.Clear(item.Checked ? Color.FromArgb(255, 226, 160) : hot ? Color.FromArgb(255, 244, 214) : owner.BackColor);
                if (item.Checked) using (var p = new Pen(Color.DarkOrange, 2)) g.DrawRectangle(p, 1, 1, Width - 3, Height - 3);
                var img = item.ImageOptions.Image;
                var box = new Rectangle(6, 6, gal.ImageSize.Width, gal.ImageSize.Height);
                if (img != null)
                {
                    Rectangle dst = box;
                    // Every layout mode except Stretch is drawn here as a proportional fit centred
                    // in the image box. DevExpress places the image by each specific mode, such as
                    // centred without scaling or zoomed to fill.
                    if (gal.ItemImageLayout != DevExpress.Utils.Drawing.ImageLayoutMode.Stretch)
                    {
                        // keep the image's proportions, fitted into the item's image box
                        float k = Math.Min((float)box.Width / img.Width, (float)box.Height / img.Height);
                        int w = (int)(img.Width * k), h = (int)(img.Height * k);
                        dst = new Rectangle(box.X + (box.Width - w) / 2, box.Y + (box.Height - h) / 2, w, h);
                    }
                    g.DrawImage(img, dst);
                }
                else g.DrawRectangle(SystemPens.ControlLight, box);
                if (gal.ShowItemText)
                    TextRenderer.DrawText(g, item.Caption, gal.ItemCaptionAppearance.Normal.HasFont ? gal.ItemCaptionAppearance.Normal.Font : owner.Font,
                        new Rectangle(2, box.Bottom + 2, Width - 4, Height - box.Bottom - 2), item.Enabled ? owner.ForeColor : SystemColors.GrayText,
                        TextFormatFlags.HorizontalCenter | TextFormatFlags.WordBreak | TextFormatFlags.EndEllipsis);
            }
        }
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public enum ItemCheckMode { None, Multiple, SingleCheck, SingleRadio, SingleCheckInGroup, SingleRadioInGroup, MultipleInGroup }
}

namespace DevExpress.XtraBars
{
    using DevExpress.XtraBars.Ribbon;

    /// <summary>A gallery shown in a bar or ribbon group: a dropdown listing its items.</summary>
    public class RibbonGalleryBarItem : BarItem
    {
        public RibbonGalleryBarItem() { Gallery = new InRibbonGallery { EventSender = this }; }
        /// <summary>Run before the gallery's drop-down lists its items (a gallery that fills itself on demand).</summary>
        internal Action BeforePopup;
        public InRibbonGallery Gallery { get; }
        internal override ToolStripItem CreateToolItem(bool inMenu, BarItemLink link)
        {
            // In this stub the gallery appears only as a drop-down button or menu item that lists
            // its items. DevExpress draws an in-ribbon gallery's items inside the ribbon group
            // itself.
            ToolStripDropDownItem ti = inMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            ti.DropDownOpening += (s, e) =>
            {
                BeforePopup?.Invoke();
                ti.DropDownItems.Clear();
                foreach (var g in Gallery.Groups)
                {
                    if (!g.Visible) continue;
                    if (ti.DropDownItems.Count > 0) ti.DropDownItems.Add(new ToolStripSeparator());
                    foreach (var gi in g.Items.Where(x => x.Visible))
                    {
                        var item = gi;
                        var mi = new ToolStripMenuItem(string.IsNullOrEmpty(item.Caption) ? item.Description : item.Caption, item.ImageOptions.Image) { Checked = item.Checked, Enabled = item.Enabled };
                        mi.Click += (s2, e2) => Gallery.UserClick(item);
                        ti.DropDownItems.Add(mi);
                    }
                }
            };
            ti.DropDownItems.Add(new ToolStripMenuItem("..."));
            return ti;
        }
    }
}

namespace DevExpress.XtraBars.Navigation
{
    /// <summary>A page of a NavigationFrame.</summary>
    public class NavigationPageBase : Panel
    {
        public NavigationPageBase() { Dock = DockStyle.Fill; }
        public string Caption { get; set; } = "";
        public DevExpress.XtraBars.Ribbon.RibbonImageOptions ImageOptions { get; } = new DevExpress.XtraBars.Ribbon.RibbonImageOptions();
    }

    public class NavigationPage : NavigationPageBase { }

    /// <summary>Shows one of its pages at a time (SelectedPage).</summary>
    public class NavigationFrame : Panel, ISupportInitialize
    {
        NavigationPageBase selected;
        public NavigationFrame() { Pages = new NavigationPageCollection(this); }
        public NavigationPageCollection Pages { get; }
        public NavigationPageBase SelectedPage
        {
            get => selected;
            set
            {
                if (selected == value) return;
                selected = value;
                foreach (var p in Pages) p.Visible = p == value;
                value?.BringToFront();
            }
        }
        public void BeginInit() { }
        public void EndInit() { if (selected == null && Pages.Count > 0) SelectedPage = Pages[0]; }
    }

    public class NavigationPageCollection : List<NavigationPageBase>
    {
        readonly NavigationFrame frame;
        internal NavigationPageCollection(NavigationFrame f) { frame = f; }
        public new void Add(NavigationPageBase p)
        {
            base.Add(p);
            if (!frame.Controls.Contains(p)) frame.Controls.Add(p);
            p.Visible = frame.SelectedPage == p || (frame.SelectedPage == null && Count == 1);
        }
        public new void AddRange(IEnumerable<NavigationPageBase> pages) { foreach (var p in pages) Add(p); }
    }
}
