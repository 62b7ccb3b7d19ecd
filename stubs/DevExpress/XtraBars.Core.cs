// Stands in for the DevExpress WinForms controls: DevExpress.XtraBars (BarManager, bars, bar items,
// links, dock controls, categories, ItemClick), built on Windows Forms ToolStrips (a bar is a
// ToolStrip, the main menu a MenuStrip, the status bar a ToolStrip at the bottom).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    /// <summary>
    /// Mirrors the bar API on Windows Forms ToolStrips: items, bars and categories are plain
    /// objects, and a BarManager turns them into strips only when Build runs. EndInit builds at
    /// once. Otherwise RebuildLater only sets a pending flag while an init or update is open or no
    /// Form is set, and the first build also waits for the form's handle. Build clears every item's
    /// shown links, makes a strip per bar and has one BarDockControl per side arrange them. It then
    /// has each LinkPersistInfo make its ToolStripItem through its item's CreateLink, and Sync
    /// copies item state onto those ToolStripItems. Item setters call Sync and LinksInfo.Add calls
    /// RebuildLater, so later changes reach the strips.
    /// </summary>
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    [Flags]
    public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8, KeyTip = 16, DropDownKeyTip = 32, LargeGlyph = 64 }
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags]
    public enum BarCanDockStyle { Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemLinkAlignment { Default, Left, Right }
    public enum CheckBoxVisibility { None, BeforeText, AfterText }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }

    /// <summary>Normal/Hovered/Pressed/Disabled appearances of a bar item or bar.</summary>
    public class BarItemAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Disabled { get; } = new AppearanceObject();
    }

    public class BarItemImageOptions
    {
        internal BarItem Owner;
        Image image;
        public Image Image { get => image; set { image = value; Owner?.Sync(); } }
        public Image LargeImage { get; set; }
        public int ImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
    }

    public class BarManagerCategory
    {
        public BarManagerCategory() { }
        public BarManagerCategory(string name) { Name = name; Guid = Guid.NewGuid(); }
        public BarManagerCategory(string name, Guid guid) { Name = name; Guid = guid; }
        public string Name { get; set; }
        public string Caption { get => Name; set => Name = value; }
        public Guid Guid { get; set; }
        public override string ToString() => Name;
    }

    public class BarManagerCategoryCollection : List<BarManagerCategory>
    {
        public BarManagerCategory this[string name] => this.FirstOrDefault(c => c.Name == name);
    }

    /// <summary>One place an item stands in a bar or a submenu.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo() { }
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle)
        { UserDefine = userDefine; Item = item; PaintStyle = paintStyle; }
        /// <summary>
        /// The mostRecentlyUsed argument is dropped in this stub, while the DevExpress class keeps
        /// it in its MostRecentlyUsed property, which this stub lacks.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool mostRecentlyUsed, bool visible, int width)
        { UserDefine = userDefine; Item = item; UserCaption = caption; BeginGroup = beginGroup; Visible = visible; Width = width; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool mostRecentlyUsed, bool visible, int width, Image glyph, BarItemPaintStyle paintStyle)
            : this(userDefine, item, caption, beginGroup, mostRecentlyUsed, visible, width) { Glyph = glyph; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool mostRecentlyUsed, bool visible, int width, Image glyph, BarItemPaintStyle paintStyle, string keyTip, string dropDownKeyTip)
            : this(userDefine, item, caption, beginGroup, mostRecentlyUsed, visible, width, glyph, paintStyle) { KeyTip = keyTip; DropDownKeyTip = dropDownKeyTip; }

        public BarItem Item { get; set; }
        public bool BeginGroup { get; set; }
        public BarLinkUserDefines UserDefine { get; set; }
        public string UserCaption { get; set; } = "";
        public bool Visible { get; set; } = true;
        public int Width { get; set; }
        public Image Glyph { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; } = BarItemPaintStyle.Standard;
        public string KeyTip { get; set; }
        public string DropDownKeyTip { get; set; }
    }

    public class LinksInfo : List<LinkPersistInfo>
    {
        internal Action Changed;
        public new void AddRange(IEnumerable<LinkPersistInfo> infos) { base.AddRange(infos); Changed?.Invoke(); }
        public new void Add(LinkPersistInfo info) { base.Add(info); Changed?.Invoke(); }
    }

    /// <summary>A shown link of an item: the ToolStrip item(s) that stand for it in one place.</summary>
    public class BarItemLink
    {
        internal BarItemLink(BarItem item, LinkPersistInfo info) { Item = item; Info = info; }
        internal LinkPersistInfo Info;
        internal ToolStripItem ToolItem;
        internal ToolStripItem CaptionLabel;
        public BarItem Item { get; }
        public string Caption => Info != null && (Info.UserDefine & BarLinkUserDefines.Caption) != 0 && !string.IsNullOrEmpty(Info.UserCaption) ? Info.UserCaption : Item.Caption;
        public bool BeginGroup { get => Info?.BeginGroup ?? false; }
        public bool Visible { get => Info?.Visible ?? true; set { if (Info != null) Info.Visible = value; Item.Sync(); } }
        public object Data { get; set; }
    }

    public class BarItemLinkCollection : List<BarItemLink> { }

    [ToolboxItem(false), DesignTimeVisible(false)]
    public abstract class BarItem : Component
    {
        string caption = "";
        bool enabled = true;
        BarItemVisibility visibility = BarItemVisibility.Always;
        string hint = "";
        internal readonly List<BarItemLink> shownLinks = new List<BarItemLink>();

        protected BarItem() { ImageOptions = new BarItemImageOptions { Owner = this }; }

        public BarManager Manager { get; internal set; }
        public DevExpress.XtraBars.Ribbon.RibbonControl Ribbon { get; internal set; }
        public int Id { get; set; }
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public Guid CategoryGuid { get; set; }
        public BarManagerCategory Category
        {
            get => Manager?.Categories.FirstOrDefault(c => c.Guid == CategoryGuid);
            set => CategoryGuid = value?.Guid ?? Guid.Empty;
        }
        public string Caption { get => caption; set { caption = value ?? ""; Sync(); } }
        public bool Enabled { get => enabled; set { enabled = value; Sync(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Sync(); } }
        public string Hint { get => hint; set { hint = value ?? ""; Sync(); } }
        public BarItemImageOptions ImageOptions { get; }
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public int ImageIndex { get => ImageOptions.ImageIndex; set { ImageOptions.ImageIndex = value; Sync(); } }
        public BarItemAppearances ItemAppearance { get; } = new BarItemAppearances();
        public BarItemAppearances ItemInMenuAppearance { get; } = new BarItemAppearances();
        public AppearanceObject Appearance => ItemAppearance.Normal;
        public AppearanceObject AppearanceHovered => ItemAppearance.Hovered;
        public AppearanceObject AppearancePressed => ItemAppearance.Pressed;
        string shortcutText = "";
        public string ShortcutKeyDisplayString { get => shortcutText; set { shortcutText = value ?? ""; Sync(); } }
        public DefaultBoolean ShowItemShortcut { get; set; } = DefaultBoolean.Default;
        public BarItemPaintStyle PaintStyle { get; set; } = BarItemPaintStyle.Standard;
        public BarItemLinkAlignment Alignment { get; set; } = BarItemLinkAlignment.Default;
        SuperToolTip superTip;
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Sync(); } }

        public event ItemClickEventHandler ItemClick;

        public void PerformClick() => PerformClick(shownLinks.FirstOrDefault());
        internal virtual void PerformClick(BarItemLink link)
        {
            if (!Enabled) return;
            var e = new ItemClickEventArgs(this, link);
            object sender = (object)Manager ?? (object)Ribbon ?? this;
            OnClick(link);
            ItemClick?.Invoke(sender, e);
            Manager?.RaiseItemClick(e);
            Ribbon?.RaiseItemClick(e);
        }
        internal virtual void OnClick(BarItemLink link) { }

        /// <summary>True while the item's manager is being initialized: item events wait until then.</summary>
        internal bool Loading => Manager != null && Manager.IsLoading;

        internal bool IsVisible => Visibility != BarItemVisibility.Never && Visibility != BarItemVisibility.OnlyInCustomizing;

        /// <summary>Brings every shown link up to the item's current state.</summary>
        internal virtual void Sync()
        {
            foreach (var l in shownLinks.ToArray())
            {
                var ti = l.ToolItem;
                if (ti == null) continue;
                bool vis = IsVisible && (l.Info?.Visible ?? true);
                ti.Available = vis;
                if (l.CaptionLabel != null) { l.CaptionLabel.Available = vis; l.CaptionLabel.Text = l.Caption; }
                ti.Enabled = Enabled;
                // A SuperToolTip shows here only as the string its ToString returns, as plain
                // ToolStrip tooltip text, whereas DevExpress shows a super tip as its own
                // formatted popup.
                ti.ToolTipText = !string.IsNullOrEmpty(Hint) ? Hint : SuperTip?.ToString() ?? "";
                SyncLook(l, ti);
            }
        }

        internal Image CurrentImage()
        {
            if (ImageOptions.Image != null) return ImageOptions.Image;
            if (ImageOptions.ImageIndex >= 0)
                return ImageCollection.GetImageListImage(Manager != null ? Manager.Images : Ribbon?.Images, ImageOptions.ImageIndex);
            return null;
        }

        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<Image, object> placeholders = new System.Runtime.CompilerServices.ConditionalWeakTable<Image, object>();
        /// <summary>True for a blank placeholder image (the install's stand-in for missing art): a tiny image or one of a single colour.</summary>
        internal static bool IsPlaceholder(Image img)
        {
            // DevExpress draws whatever image an item is given. This stub drops an image that is
            // at most 2 pixels on a side, or a bitmap of up to 128×128 pixels that is all one
            // colour, and caches that answer per image.
            if (img == null) return false;
            if (placeholders.TryGetValue(img, out var known)) return (bool)known;
            bool blank = img.Width <= 2 || img.Height <= 2;
            if (!blank && img is Bitmap bmp && img.Width * img.Height <= 128 * 128)
            {
                try
                {
                    var first = bmp.GetPixel(0, 0); blank = true;
                    for (int y = 0; y < bmp.Height && blank; y++) for (int x = 0; x < bmp.Width; x++) if (bmp.GetPixel(x, y).ToArgb() != first.ToArgb()) { blank = false; break; }
                }
                catch (Exception) { blank = false; }
            }
            placeholders.Add(img, blank);
            return blank;
        }

        internal virtual void SyncLook(BarItemLink l, ToolStripItem ti)
        {
            if (!(ti is ToolStripControlHost))
                ti.Text = l.Caption;
            var img = l.Info?.Glyph ?? CurrentImage();
            if (IsPlaceholder(img)) img = null; // blank placeholder art: the caption shows instead
            var style = l.Info != null && (l.Info.UserDefine & BarLinkUserDefines.PaintStyle) != 0 ? l.Info.PaintStyle : PaintStyle;
            bool inMenu = ti.IsOnDropDown || ti.Owner is MenuStrip;
            if (ti is ToolStripLabel || ti is ToolStripControlHost)
            {
                ti.Image = img;
                ti.DisplayStyle = img == null ? ToolStripItemDisplayStyle.Text : (string.IsNullOrEmpty(ti.Text) ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText);
                return;
            }
            ti.Image = img;
            if (ti is ToolStripMenuItem mi && ShowItemShortcut != DefaultBoolean.False)
            {
                mi.ShortcutKeyDisplayString = shortcutText;
                mi.ShowShortcutKeys = shortcutText.Length > 0;
            }
            if (inMenu || img == null) { ti.DisplayStyle = img == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText; return; }
            switch (style)
            {
                case BarItemPaintStyle.Caption: ti.DisplayStyle = ToolStripItemDisplayStyle.Text; break;
                case BarItemPaintStyle.CaptionGlyph: ti.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText; break;
                default: ti.DisplayStyle = ToolStripItemDisplayStyle.Image; break;
            }
            if (ti.DisplayStyle == ToolStripItemDisplayStyle.Image && string.IsNullOrEmpty(ti.ToolTipText)) ti.ToolTipText = l.Caption;
        }

        /// <summary>Makes the ToolStrip item that shows this item in a bar or a dropdown.</summary>
        internal virtual ToolStripItem CreateToolItem(bool inMenu, BarItemLink link)
        {
            ToolStripItem ti = inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
            ti.Click += (s, e) => PerformClick(link);
            return ti;
        }

        internal BarItemLink CreateLink(LinkPersistInfo info, bool inMenu, List<ToolStripItem> into)
        {
            var link = new BarItemLink(this, info);
            var ti = CreateToolItem(inMenu, link);
            ti.Name = Name;
            ti.Tag = link;
            link.ToolItem = ti;
            if (Alignment == BarItemLinkAlignment.Right) ti.Alignment = ToolStripItemAlignment.Right;
            ApplyAppearance(ti, inMenu ? ItemInMenuAppearance.Normal : ItemAppearance.Normal);
            if (info != null && (info.UserDefine & BarLinkUserDefines.Width) != 0 && info.Width > 0)
            {
                if (ti is ToolStripControlHost host) host.Control.Width = info.Width;
                else { ti.AutoSize = false; ti.Width = info.Width; }
            }
            shownLinks.Add(link);
            if (link.CaptionLabel != null)
            {
                link.CaptionLabel.Alignment = ti.Alignment;
                into.Add(link.CaptionLabel);
            }
            into.Add(ti);
            return link;
        }

        internal static void ApplyAppearance(ToolStripItem ti, AppearanceObject a)
        {
            if (a == null) return;
            if (a.HasFont) ti.Font = a.Font;
            if (a.HasForeColor) ti.ForeColor = a.ForeColor;
            if (a.HasBackColor) ti.BackColor = a.BackColor;
        }

        public override string ToString() => Caption;
    }

    public class BarButtonItem : BarItem
    {
        bool down;
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; manager?.Items.Add(this); }
        public BarButtonStyle ButtonStyle { get; set; } = BarButtonStyle.Default;
        public int GroupIndex { get; set; }
        public bool Down
        {
            get => down;
            set
            {
                if (down == value) return;
                down = value;
                if (down && GroupIndex != 0 && Manager != null)
                    foreach (var other in Manager.Items.OfType<BarButtonItem>())
                        if (other != this && other.GroupIndex == GroupIndex) other.Down = false;
                Sync();
            }
        }
        internal override void OnClick(BarItemLink link)
        {
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown)
            {
                if (GroupIndex != 0 && down) return;
                Down = !down;
            }
        }
        internal override void SyncLook(BarItemLink l, ToolStripItem ti)
        {
            base.SyncLook(l, ti);
            if (ti is ToolStripButton b) b.Checked = down;
            else if (ti is ToolStripMenuItem m) m.Checked = down;
        }
    }

    public class BarCheckItem : BarItem
    {
        bool isChecked;
        public BarCheckItem() { }
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                if (isChecked && GroupIndex != 0 && Manager != null)
                    foreach (var other in Manager.Items.OfType<BarCheckItem>())
                        if (other != this && other.GroupIndex == GroupIndex) other.Checked = false;
                Sync();
                if (!Loading) CheckedChanged?.Invoke(Manager ?? (object)this, new ItemClickEventArgs(this, shownLinks.FirstOrDefault()));
            }
        }
        public bool BindableChecked { get => Checked; set => Checked = value; }
        public int GroupIndex { get; set; }
        public CheckBoxVisibility CheckBoxVisibility { get; set; }
        public CheckBoxVisibility CheckBoxVisibilityInMenu { get; set; }
        public event ItemClickEventHandler CheckedChanged;
        internal override void OnClick(BarItemLink link)
        {
            if (GroupIndex != 0 && isChecked) return;
            Checked = !isChecked;
        }
        internal override void SyncLook(BarItemLink l, ToolStripItem ti)
        {
            base.SyncLook(l, ti);
            if (ti is ToolStripButton b) b.Checked = isChecked;
            else if (ti is ToolStripMenuItem m) m.Checked = isChecked;
            // The check state shows as a ballot-box character in front of the caption on bar
            // buttons, where DevExpress draws a check box glyph.
            if (!(ti is ToolStripMenuItem) && CheckBoxVisibility != CheckBoxVisibility.None)
                ti.Text = (isChecked ? "\u2611 " : "\u2610 ") + l.Caption;
        }
    }

    public class BarStaticItem : BarItem
    {
        public BarStaticItem() { }
        /// <summary>
        /// Border is only stored in this stub and the ToolStripLabel gets no border from it, while
        /// DevExpress draws the chosen border around a static item.
        /// </summary>
        public DevExpress.XtraEditors.Controls.BorderStyles Border { get; set; }
        internal override ToolStripItem CreateToolItem(bool inMenu, BarItemLink link)
        {
            ToolStripItem ti = inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripLabel();
            ti.Click += (s, e) => PerformClick(link);
            return ti;
        }
    }

    /// <summary>A container whose links show in place of it (a BarSubItem shows them in its dropdown instead).</summary>
    public class BarLinkContainerItem : BarItem
    {
        public BarLinkContainerItem() { LinksPersistInfo.Changed = () => Manager?.RebuildLater(); }
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarItemLinkCollection ItemLinks { get { var c = new BarItemLinkCollection(); foreach (var i in LinksPersistInfo) c.Add(new BarItemLink(i.Item, i)); return c; } }
        public SubMenuAppearances MenuAppearance { get; } = new SubMenuAppearances();
        public BarItemLink AddItem(BarItem item) { var i = new LinkPersistInfo(item); LinksPersistInfo.Add(i); return new BarItemLink(item, i); }
        internal virtual bool ShowsInline => true;
    }

    /// <summary>An item that opens a submenu of its own links.</summary>
    public class BarSubItem : BarLinkContainerItem
    {
        public BarSubItem() { }
        public BarSubItem(BarManager manager, string caption) : this() { Caption = caption; manager?.Items.Add(this); }
        internal override bool ShowsInline => false;
        internal override ToolStripItem CreateToolItem(bool inMenu, BarItemLink link)
        {
            ToolStripDropDownItem ti = inMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            BarManager.FillItems(ti.DropDownItems, LinksPersistInfo, true);
            if (MenuAppearance.AppearanceMenu.Normal.HasFont) ti.DropDown.Font = MenuAppearance.AppearanceMenu.Normal.Font;
            return ti;
        }
    }

    /// <summary>A group of buttons shown side by side (ribbon).</summary>
    public class BarButtonGroup : BarLinkContainerItem
    {
        public BarButtonGroup() { }
        public new BarButtonGroupLinks ItemLinks => new BarButtonGroupLinks(this);
    }

    public class BarButtonGroupLinks
    {
        readonly BarButtonGroup group;
        internal BarButtonGroupLinks(BarButtonGroup g) { group = g; }
        public void Add(BarItem item) => group.LinksPersistInfo.Add(new LinkPersistInfo(item));
        public void Add(BarItem item, bool beginGroup) => group.LinksPersistInfo.Add(new LinkPersistInfo(item, beginGroup));
        public void Add(BarItem item, string keyTip) => group.LinksPersistInfo.Add(new LinkPersistInfo(item) { KeyTip = keyTip });
        public int Count => group.LinksPersistInfo.Count;
    }

    /// <summary>An item that hosts an editor (a RepositoryItem's editor control) in a bar.</summary>
    public class BarEditItem : BarItem
    {
        RepositoryItem edit;
        object editValue;
        readonly List<DevExpress.XtraEditors.BaseEdit> editors = new List<DevExpress.XtraEditors.BaseEdit>();
        bool relaying;

        public BarEditItem() { }
        public RepositoryItem Edit { get => edit; set { edit = value; } }
        public int EditWidth { get; set; }
        public object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                relaying = true;
                try { foreach (var ed in editors) if (!Equals(ed.EditValue, value)) ed.EditValue = value; }
                finally { relaying = false; }
                if (!Loading) EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler EditValueChanged;

        internal override ToolStripItem CreateToolItem(bool inMenu, BarItemLink link)
        {
            var ed = edit?.CreateEditor();
            if (ed == null) return base.CreateToolItem(inMenu, link);
            if (editValue != null) ed.EditValue = editValue;
            ed.Width = EditWidth > 0 ? EditWidth : Math.Max(ed.Width, 100);
            ed.EditValueChanged += (s, e) =>
            {
                if (relaying) return;
                var v = ((DevExpress.XtraEditors.BaseEdit)s).EditValue;
                if (Equals(editValue, v)) return;
                editValue = v;
                relaying = true;
                try { foreach (var other in editors) if (other != s && !Equals(other.EditValue, v)) other.EditValue = v; }
                finally { relaying = false; }
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            };
            ed.Click += (s, e) => PerformClick(link);
            editors.Add(ed);
            var host = new ToolStripControlHost(ed);
            if (!string.IsNullOrEmpty(Caption))
            {
                // the caption shows beside the editor only when the link's paint style asks for it
                var style = link.Info != null && (link.Info.UserDefine & BarLinkUserDefines.PaintStyle) != 0 ? link.Info.PaintStyle : PaintStyle;
                if (style == BarItemPaintStyle.Caption || style == BarItemPaintStyle.CaptionGlyph)
                {
                    var cap = new ToolStripLabel(Caption);
                    ApplyAppearance(cap, ItemAppearance.Normal);
                    link.CaptionLabel = cap;
                }
            }
            return host;
        }
    }

    /// <summary>A toolbar, the main menu or the status bar of a BarManager.</summary>
    [ToolboxItem(false), DesignTimeVisible(false)]
    public class Bar : Component
    {
        bool visible = true;
        string text = "";
        internal ToolStrip Strip;

        public Bar() { LinksPersistInfo.Changed = () => Manager?.RebuildLater(); }

        public BarManager Manager { get; internal set; }
        public string BarName { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; if (Strip != null) Strip.Text = text; } }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public int Offset { get; set; }
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public bool Visible { get => visible; set { visible = value; if (Strip != null) Strip.Visible = value; } }
        public BarItemAppearances BarAppearance { get; } = new BarItemAppearances();
        public BarOptions OptionsBar { get; } = new BarOptions();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        internal bool IsMainMenu => Manager != null && Manager.MainMenu == this;
        internal bool IsStatusBar => Manager != null && Manager.StatusBar == this;
        public override string ToString() => BarName;
    }

    public class BarOptions
    {
        public bool AllowCollapse { get; set; }
        public bool AllowDelete { get; set; }
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawBorder { get; set; } = true;
        public bool DrawDragBorder { get; set; } = true;
        public bool DrawSizeGrip { get; set; }
        public bool MultiLine { get; set; }
        public bool RotateWhenVertical { get; set; } = true;
        public bool UseWholeRow { get; set; }
    }

    public class Bars : List<Bar>
    {
        readonly BarManager manager;
        internal Bars(BarManager m) { manager = m; }
        public new void Add(Bar bar) { bar.Manager = manager; base.Add(bar); manager.RebuildLater(); }
        public new void AddRange(IEnumerable<Bar> bars) { foreach (var b in bars) Add(b); }
        public Bar this[string name] => this.FirstOrDefault(b => b.BarName == name);
        public new Bar this[int index] => base[index];
    }

    public class BarItems : List<BarItem>
    {
        readonly object owner;
        internal BarItems(object owner) { this.owner = owner; }
        public new void Add(BarItem item)
        {
            if (item == null || Contains(item)) return;
            if (owner is BarManager m) item.Manager = m;
            else if (owner is DevExpress.XtraBars.Ribbon.RibbonControl r) item.Ribbon = r;
            base.Add(item);
        }
        public new void AddRange(IEnumerable<BarItem> items) { foreach (var i in items) Add(i); }
        public BarItem this[string name] => this.FirstOrDefault(i => i.Name == name);
        public new BarItem this[int index] => base[index];
        internal BarItem FindById(int id) => this.FirstOrDefault(i => i.Id == id);
    }

    /// <summary>A form edge that takes the bars docked on that side.</summary>
    [ToolboxItem(false)]
    public class BarDockControl : Panel
    {
        BarManager manager;
        public BarDockControl()
        {
            AutoSize = true;
            AutoSizeMode = AutoSizeMode.GrowAndShrink;
            Padding = Padding.Empty;
        }
        public BarManager Manager
        {
            get => manager;
            set { manager = value; if (value != null && !value.DockControls.Contains(this)) value.DockControls.Add(this); }
        }
        internal BarDockStyle DockSide
        {
            get
            {
                switch (Dock)
                {
                    case DockStyle.Bottom: return BarDockStyle.Bottom;
                    case DockStyle.Left: return BarDockStyle.Left;
                    case DockStyle.Right: return BarDockStyle.Right;
                    default: return BarDockStyle.Top;
                }
            }
        }

        /// <summary>Lays the given strips out in rows (top/bottom) or columns (left/right).</summary>
        internal void Arrange(IList<Bar> bars)
        {
            SuspendLayout();
            foreach (Control c in Controls.Cast<Control>().ToArray()) { Controls.Remove(c); }
            bool vertical = DockSide == BarDockStyle.Left || DockSide == BarDockStyle.Right;
            if (vertical)
            {
                // one column per bar, the outermost (lowest row, then column) nearest the form edge
                var cols = bars.OrderBy(b => b.DockRow).ThenBy(b => b.DockCol).ToList();
                if (DockSide == BarDockStyle.Left) cols.Reverse();
                foreach (var b in cols)
                {
                    b.Strip.Dock = DockSide == BarDockStyle.Left ? DockStyle.Left : DockStyle.Right;
                    b.Strip.AutoSize = true;
                    // set after docking (docking resets it): a top-down flow, as Mono's vertical
                    // stack lays items over each other and moves the rest into the overflow
                    b.Strip.LayoutStyle = ToolStripLayoutStyle.Flow;
                    var flow = (FlowLayoutSettings)b.Strip.LayoutSettings;
                    flow.FlowDirection = FlowDirection.TopDown;
                    flow.WrapContents = false;
                    b.Strip.CanOverflow = false;
                    Controls.Add(b.Strip);
                }
                ResumeLayout(true);
                return;
            }
            var rows = bars.GroupBy(b => b.DockRow).OrderBy(g => g.Key).ToList();
            // Controls docked later sit nearer the form edge; add the outermost row last.
            if (DockSide == BarDockStyle.Top || DockSide == BarDockStyle.Left) rows.Reverse();
            foreach (var row in rows)
            {
                var rowPanel = new FlowLayoutPanel
                {
                    AutoSize = true,
                    AutoSizeMode = AutoSizeMode.GrowAndShrink,
                    WrapContents = false,
                    FlowDirection = vertical ? FlowDirection.TopDown : FlowDirection.LeftToRight,
                    Dock = vertical ? DockStyle.Left : DockStyle.Top,
                    Margin = Padding.Empty,
                    Padding = Padding.Empty
                };
                // Bars sharing a row sit side by side in DockCol order with a 2-pixel gap.
                // Bar.Offset is never read here, unlike DevExpress, which places a docked bar that
                // many pixels from the start of its row.
                var ordered = row.OrderBy(b => b.DockCol).ToList();
                if (ordered.Count == 1 && (ordered[0].OptionsBar.UseWholeRow || ordered[0].IsStatusBar || ordered[0].IsMainMenu))
                {
                    var s = ordered[0].Strip;
                    s.Dock = vertical ? DockStyle.Left : DockStyle.Top;
                    Controls.Add(s);
                    continue;
                }
                foreach (var b in ordered)
                {
                    b.Strip.Dock = DockStyle.None;
                    b.Strip.AutoSize = true;
                    b.Strip.Margin = new Padding(0, 0, 2, 0);
                    rowPanel.Controls.Add(b.Strip);
                }
                if (!vertical) rowPanel.Layout += (s, e) => FitRow((FlowLayoutPanel)s);
                Controls.Add(rowPanel);
            }
            ResumeLayout(true);
        }

        bool fitting;
        /// <summary>A bar that runs past the right end of its row keeps the items that fit and shows the rest
        /// behind its overflow button, as DevExpress does; it grows back when the row widens.</summary>
        void FitRow(FlowLayoutPanel row)
        {
            int w = row.ClientSize.Width;
            if (fitting || w <= 0) return;
            fitting = true;
            try
            {
                int x = 0;
                foreach (var ts in row.Controls.OfType<ToolStrip>().Where(t => t.Visible))
                {
                    var pref = ts.GetPreferredSize(Size.Empty);
                    int room = w - x - ts.Margin.Horizontal;
                    if (pref.Width > room) { ts.AutoSize = false; ts.CanOverflow = true; ts.Size = new Size(Math.Max(24, room), pref.Height); }
                    else if (!ts.AutoSize) ts.AutoSize = true;
                    x += ts.Width + ts.Margin.Horizontal;
                }
            }
            finally { fitting = false; }
        }
    }

    /// <summary>Keeps the bars, their items and the dock controls of one form.</summary>
    [ToolboxItem(false)]
    public class BarManager : DevExpress.XtraEditors.Container.ComponentEditorContainer, ISupportInitialize
    {
        Control form;
        int initCount;
        bool built;
        bool rebuildPending;
        int updateCount;

        public BarManager() { Bars = new Bars(this); Items = new BarItems(this); }
        public BarManager(IContainer container) : this() { container?.Add(this); }

        public Bars Bars { get; }
        public BarItems Items { get; }
        public BarManagerCategoryCollection Categories { get; } = new BarManagerCategoryCollection();
        public List<BarDockControl> DockControls { get; } = new List<BarDockControl>();
        public BarAndDockingController Controller { get; set; }
        public object Images { get; set; }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        public bool ShowScreenTipsInMenus { get; set; }
        public Control Form
        {
            get => form;
            set
            {
                if (form == value) return;
                form = value;
                if (form != null && initCount == 0) RebuildLater();
            }
        }

        public event ItemClickEventHandler ItemClick;
        internal void RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) Build(); }
        internal bool IsLoading => initCount > 0;
        public void BeginUpdate() { updateCount++; }
        public void EndUpdate() { if (updateCount > 0) updateCount--; if (updateCount == 0 && rebuildPending) Build(); }

        internal void RebuildLater()
        {
            if (initCount > 0 || form == null) { rebuildPending = true; return; }
            if (updateCount > 0) { rebuildPending = true; return; }
            if (built) Build(); else rebuildPending = true;
            if (!built && form != null)
            {
                if (form.IsHandleCreated) Build();
                else { form.HandleCreated -= OnFormHandleCreated; form.HandleCreated += OnFormHandleCreated; }
            }
        }
        void OnFormHandleCreated(object sender, EventArgs e) { form.HandleCreated -= OnFormHandleCreated; if (!built || rebuildPending) Build(); }

        /// <summary>Makes a ToolStrip for each bar and puts it into the dock control of its side.</summary>
        internal void Build()
        {
            rebuildPending = false;
            if (form == null) return;
            built = true;
            foreach (var item in Items) item.shownLinks.Clear();
            void Forget(IEnumerable<LinkPersistInfo> links)
            {
                foreach (var i in links)
                {
                    if (i?.Item == null) continue;
                    i.Item.shownLinks.Clear();
                    if (i.Item is BarLinkContainerItem c) Forget(c.LinksPersistInfo);
                }
            }
            foreach (var bar in Bars) Forget(bar.LinksPersistInfo);
            foreach (var bar in Bars)
            {
                if (bar.Strip != null) Retire(bar.Strip);
                bar.Strip = CreateStrip(bar);
            }
            foreach (var side in new[] { BarDockStyle.Top, BarDockStyle.Bottom, BarDockStyle.Left, BarDockStyle.Right })
            {
                var bars = Bars.Where(b => SideOf(b) == side).ToList();
                var dc = DockControls.FirstOrDefault(d => d.DockSide == side);
                if (dc == null)
                {
                    if (bars.Count == 0) continue;
                    dc = new BarDockControl { Dock = side == BarDockStyle.Top ? DockStyle.Top : side == BarDockStyle.Bottom ? DockStyle.Bottom : side == BarDockStyle.Left ? DockStyle.Left : DockStyle.Right };
                    dc.Manager = this;
                    form.Controls.Add(dc);
                }
                dc.Arrange(bars);
            }
            // the links go in once each strip has its place and layout, so none starts in an overflow
            foreach (var bar in Bars) FillItems(bar.Strip.Items, bar.LinksPersistInfo, bar.IsMainMenu);
            foreach (var item in Items) item.Sync();
            foreach (var bar in Bars) foreach (var i in bar.LinksPersistInfo) i.Item?.Sync();
            // the items changed their look after the strips were laid out
            foreach (var bar in Bars) bar.Strip?.PerformLayout();
        }

        /// <summary>Takes an old strip off the form; its items let go of the items' images, which stay in use.</summary>
        static void Retire(ToolStrip strip)
        {
            void Release(ToolStripItemCollection items)
            {
                foreach (ToolStripItem ti in items)
                {
                    ti.Image = null;
                    if (ti is ToolStripDropDownItem dd) Release(dd.DropDownItems);
                }
            }
            Release(strip.Items);
            strip.Parent?.Controls.Remove(strip);
        }

        /// <summary>
        /// Floating (None) and Standalone bars are docked at the top in this stub, whereas
        /// DevExpress shows a floating bar in its own window at FloatLocation and puts a standalone
        /// bar into a StandaloneBarDockControl.
        /// </summary>
        static BarDockStyle SideOf(Bar b) => b.DockStyle == BarDockStyle.None || b.DockStyle == BarDockStyle.Standalone ? BarDockStyle.Top : b.DockStyle;

        ToolStrip CreateStrip(Bar bar)
        {
            ToolStrip strip = bar.IsMainMenu ? new MenuStrip() : new ToolStrip();
            strip.Text = bar.Text;
            strip.Name = bar.BarName;
            strip.GripStyle = ToolStripGripStyle.Hidden;
            strip.Visible = bar.Visible;
            strip.ShowItemToolTips = true;
            strip.ImageScalingSize = new Size(16, 16);
            // never zero-sized: Mono cannot paint a zero-sized strip (X BadAlloc) when the form is tiny
            strip.MinimumSize = new Size(8, 8);
            if (bar.OptionsBar.MultiLine) strip.LayoutStyle = ToolStripLayoutStyle.Flow;
            var side = SideOf(bar);
            strip.Tag = bar;
            var c = Controller;
            if (c != null)
            {
                var a = bar.IsMainMenu ? c.AppearancesBar.MainMenuAppearance.Normal : bar.IsStatusBar ? c.AppearancesBar.StatusBarAppearance.Normal : c.AppearancesBar.BarAppearance.Normal;
                if (a.HasFont) strip.Font = a.Font;
                else if (c.AppearancesBar.ItemsFont != null) strip.Font = c.AppearancesBar.ItemsFont;
            }
            if (bar.BarAppearance.Normal.HasFont) strip.Font = bar.BarAppearance.Normal.Font;
            return strip;
        }

        /// <summary>Adds one ToolStrip item per link (inlining link containers), with separators before groups.</summary>
        internal static void FillItems(ToolStripItemCollection target, IEnumerable<LinkPersistInfo> links, bool inMenu)
        {
            var list = new List<ToolStripItem>();
            foreach (var info in links)
            {
                if (info?.Item == null) continue;
                if (info.BeginGroup && list.Count > 0) list.Add(new ToolStripSeparator());
                if (info.Item is BarLinkContainerItem container && container.ShowsInline)
                {
                    foreach (var sub in container.LinksPersistInfo)
                        if (sub?.Item != null) sub.Item.CreateLink(sub, inMenu, list);
                    continue;
                }
                info.Item.CreateLink(info, inMenu, list);
            }
            // A ToolStrip lays right-aligned items out from the right edge, so they go in reversed
            // to show in their link order.
            var left = list.Where(i => i.Alignment != ToolStripItemAlignment.Right).ToList();
            var right = list.Where(i => i.Alignment == ToolStripItemAlignment.Right).Reverse().ToList();
            target.AddRange(left.Concat(right).ToArray());
        }

        // ----- layout file -----

        /// <summary>Writes the bars (dock side, row, column, visibility) and their items' links to an XML file.</summary>
        public void SaveLayoutToXml(string xmlFile)
        {
            var doc = new System.Xml.Linq.XDocument(new System.Xml.Linq.XElement("BarManagerLayout",
                Bars.Select(b => new System.Xml.Linq.XElement("Bar",
                    new System.Xml.Linq.XAttribute("Name", b.BarName ?? ""),
                    new System.Xml.Linq.XAttribute("DockStyle", b.DockStyle),
                    new System.Xml.Linq.XAttribute("DockRow", b.DockRow),
                    new System.Xml.Linq.XAttribute("DockCol", b.DockCol),
                    new System.Xml.Linq.XAttribute("Offset", b.Offset),
                    new System.Xml.Linq.XAttribute("Visible", b.Visible),
                    b.LinksPersistInfo.Where(i => i.Item != null).Select(i => new System.Xml.Linq.XElement("Link",
                        new System.Xml.Linq.XAttribute("Item", i.Item.Name ?? ""),
                        new System.Xml.Linq.XAttribute("Id", i.Item.Id),
                        new System.Xml.Linq.XAttribute("BeginGroup", i.BeginGroup),
                        new System.Xml.Linq.XAttribute("Visible", i.Visible)))))));
            string path = LocalPath(xmlFile);
            var dir = System.IO.Path.GetDirectoryName(path);
            if (!string.IsNullOrEmpty(dir) && !System.IO.Directory.Exists(dir)) System.IO.Directory.CreateDirectory(dir);
            doc.Save(path);
        }

        // the programs write Windows paths (backslashes)
        static string LocalPath(string p) => System.IO.Path.DirectorySeparatorChar == '/' ? p.Replace('\\', '/') : p;

        /// <summary>Reads a file written by SaveLayoutToXml and puts the bars and their links back as it says.</summary>
        public void RestoreLayoutFromXml(string xmlFile)
        {
            var doc = System.Xml.Linq.XDocument.Load(LocalPath(xmlFile));
            var root = doc.Root;
            if (root == null) return;
            foreach (var xb in root.Elements("Bar"))
            {
                var bar = Bars[(string)xb.Attribute("Name")];
                if (bar == null) continue;
                if (Enum.TryParse((string)xb.Attribute("DockStyle"), out BarDockStyle ds)) bar.DockStyle = ds;
                bar.DockRow = (int?)xb.Attribute("DockRow") ?? bar.DockRow;
                bar.DockCol = (int?)xb.Attribute("DockCol") ?? bar.DockCol;
                bar.Offset = (int?)xb.Attribute("Offset") ?? bar.Offset;
                bar.Visible = (bool?)xb.Attribute("Visible") ?? bar.Visible;
                var links = new List<LinkPersistInfo>();
                foreach (var xl in xb.Elements("Link"))
                {
                    string name = (string)xl.Attribute("Item");
                    int id = (int?)xl.Attribute("Id") ?? -1;
                    var old = bar.LinksPersistInfo.FirstOrDefault(i => i.Item != null && i.Item.Name == name && !links.Contains(i));
                    var item = old?.Item ?? Items[name] ?? Items.FindById(id);
                    if (item == null) continue;
                    var info = old ?? new LinkPersistInfo(item);
                    info.BeginGroup = (bool?)xl.Attribute("BeginGroup") ?? info.BeginGroup;
                    info.Visible = (bool?)xl.Attribute("Visible") ?? true;
                    links.Add(info);
                }
                bar.LinksPersistInfo.Clear();
                bar.LinksPersistInfo.AddRange(links);
            }
            if (form != null) Build();
        }

    }

    /// <summary>Shared look settings of bars, ribbon and docking (kept; bars take their fonts).</summary>
    [ToolboxItem(false)]
    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController() { }
        public BarAndDockingController(IContainer container) { container?.Add(this); }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public BarControllerAppearances AppearancesBar { get; } = new BarControllerAppearances();
        public DocumentManagerAppearances AppearancesDocumentManager { get; } = new DocumentManagerAppearances();
        public RibbonAppearances AppearancesRibbon { get; } = new RibbonAppearances();
        public BarPropertiesBar PropertiesBar { get; } = new BarPropertiesBar();
        public BarPropertiesDocking PropertiesDocking { get; } = new BarPropertiesDocking();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class BarControllerAppearances
    {
        public BarItemAppearances BarAppearance { get; } = new BarItemAppearances();
        public BarItemAppearances MainMenuAppearance { get; } = new BarItemAppearances();
        public BarItemAppearances StatusBarAppearance { get; } = new BarItemAppearances();
        public AppearanceObject Dock { get; } = new AppearanceObject();
        public Font ItemsFont { get; set; }
        public SubMenuAppearances SubMenu { get; } = new SubMenuAppearances();
    }

    public class SubMenuAppearances
    {
        public BarItemAppearances AppearanceMenu { get; } = new BarItemAppearances();
        public AppearanceObject HeaderItemAppearance { get; } = new AppearanceObject();
        public AppearanceObject MenuBar { get; } = new AppearanceObject();
        public AppearanceObject MenuCaption { get; } = new AppearanceObject();
        public AppearanceObject SideStrip { get; } = new AppearanceObject();
    }

    public class DocumentManagerAppearances
    {
        public AppearanceObject View { get; } = new AppearanceObject();
    }

    public class RibbonAppearances
    {
        public AppearanceObject Editor { get; } = new AppearanceObject();
        public AppearanceObject FormCaption { get; } = new AppearanceObject();
        public RibbonGalleryAppearances Gallery { get; } = new RibbonGalleryAppearances();
        public AppearanceObject Item { get; } = new AppearanceObject();
        public AppearanceObject ItemDescription { get; } = new AppearanceObject();
        public AppearanceObject ItemDescriptionDisabled { get; } = new AppearanceObject();
        public AppearanceObject ItemDescriptionHovered { get; } = new AppearanceObject();
        public AppearanceObject ItemDescriptionPressed { get; } = new AppearanceObject();
        public AppearanceObject ItemDisabled { get; } = new AppearanceObject();
        public AppearanceObject ItemHovered { get; } = new AppearanceObject();
        public AppearanceObject ItemPressed { get; } = new AppearanceObject();
        public AppearanceObject PageCategory { get; } = new AppearanceObject();
        public AppearanceObject PageGroupCaption { get; } = new AppearanceObject();
        public AppearanceObject PageHeader { get; } = new AppearanceObject();
        public AppearanceObject PageHeaderHovered { get; } = new AppearanceObject();
        public AppearanceObject PageHeaderSelected { get; } = new AppearanceObject();
    }

    public class RibbonGalleryAppearances
    {
        public BarItemAppearances ItemCaptionAppearance { get; } = new BarItemAppearances();
    }

    public class BarPropertiesBar
    {
        public bool AllowLinkLighting { get; set; } = true;
    }

    public class BarPropertiesDocking
    {
        public DevExpress.XtraBars.Docking2010.Views.DockingViewStyle ViewStyle { get; set; }
    }
}

namespace DevExpress.XtraBars.Docking2010.Views
{
    public enum DockingViewStyle { Default, Classic, Light }
}
