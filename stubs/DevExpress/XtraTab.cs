// Stands in for the DevExpress WinForms controls (DevExpress.XtraTab: XtraTabControl, XtraTabPage), built on
// Windows Forms: the tab control draws its page headers itself and shows the selected page below them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors;

namespace DevExpress.XtraTab
{
    /// <summary>
    /// Imitates the DevExpress tab control and its pages on Windows Forms. The page collection
    /// keeps header order and parents each page to the control. LayoutPages measures the header
    /// boxes, sizes the selected page below them and shows only that page. OnPaint draws the
    /// headers with system colours, and LookAndFeel is never read, so skins have no effect here,
    /// unlike DevExpress. Selection goes through SelectPage, which raises the cancelable
    /// SelectedPageChanging and then SelectedPageChanged, except between BeginInit and EndInit.
    /// </summary>
    public enum TabHeaderLocation { Top = 0, Bottom, Left, Right }
    public enum TabOrientation { Default = 0, Horizontal, Vertical }
    public enum TabButtonShowMode { Default = 0, Always, Never, WhenNeeded }
    public enum ClosePageButtonShowMode { Default = 0, InActiveTabPageHeader, InAllTabPageHeaders, InActiveTabPageHeaderAndOnMouseHover, InAllTabPagesAndTabControlHeader, InTabControlHeader, InAllTabPagesAndOnMouseHover }
    public enum TabPageImagePosition { Near = 0, Center, Far }

    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);
    public class TabPageChangingEventArgs : TabPageChangedEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage prevPage, XtraTabPage page) : base(prevPage, page) { }
        public bool Cancel { get; set; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);
    public class TabPageEventArgs : EventArgs
    {
        public TabPageEventArgs(XtraTabPage page) { Page = page; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageEventHandler(object sender, TabPageEventArgs e);

    /// <summary>The appearances of a page header in its states and of the page's client area.</summary>
    public class PageAppearance
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderActive { get; } = new AppearanceObject();
        public AppearanceObject HeaderHotTracked { get; } = new AppearanceObject();
        public AppearanceObject HeaderDisabled { get; } = new AppearanceObject();
        public AppearanceObject PageClient { get; } = new AppearanceObject();
        internal IEnumerable<AppearanceObject> All => new[] { Header, HeaderActive, HeaderHotTracked, HeaderDisabled, PageClient };
    }

    public class XtraTabPageImageOptions
    {
        internal event EventHandler Changed;
        Image image; int imageIndex = -1;
        public Image Image { get => image; set { image = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public TabPageImagePosition Position { get; set; }
        public object SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
    }

    /// <summary>A page of an XtraTabControl: Text is its header; PageVisible hides the header and page.</summary>
    public class XtraTabPage : XtraPanel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        bool pageVisible = true, pageEnabled = true, showCloseButton;
        public XtraTabPage()
        {
            Appearance = new PageAppearance();
            foreach (var a in Appearance.All) a.Changed += (s, e) => { OnAppearanceChangedCore(); };
            ImageOptions.Changed += (s, e) => TabControl?.LayoutPages();
            base.Visible = false;
        }
        void OnAppearanceChangedCore()
        {
            if (Appearance.PageClient.HasBackColor) BackColor = Appearance.PageClient.BackColor;
            TabControl?.LayoutPages();
        }
        public new PageAppearance Appearance { get; }
        public XtraTabPageImageOptions ImageOptions { get; } = new XtraTabPageImageOptions();
        public Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public int ImageIndex { get => ImageOptions.ImageIndex; set => ImageOptions.ImageIndex = value; }
        public XtraTabControl TabControl => Parent as XtraTabControl;
        /// <summary>
        /// Tooltip and TooltipTitle are only stored: this stub shows no tooltip over a page header,
        /// unlike DevExpress.
        /// </summary>
        public string Tooltip { get; set; } = "";
        public string TooltipTitle { get; set; } = "";
        public int TabPageWidth { get; set; }
        public DefaultBoolean ShowCloseButton { get; set; }
        public DefaultBoolean AllowTouchScroll { get; set; }

        public bool PageVisible
        {
            get => pageVisible;
            set
            {
                if (pageVisible == value) return;
                pageVisible = value;
                var tc = TabControl;
                if (tc != null) tc.OnPageVisibilityChanged(this); else base.Visible = false;
            }
        }
        public bool PageEnabled { get => pageEnabled; set { pageEnabled = value; Enabled = value; TabControl?.LayoutPages(); } }

        public override string Text { get => base.Text; set { base.Text = value; TabControl?.LayoutPages(); } }

        /// <summary>Shows the page's contents (only the selected page of a tab control is shown).</summary>
        internal void ShowContent(bool show) => base.Visible = show;
    }

    /// <summary>The pages of an XtraTabControl, in header order.</summary>
    public class XtraTabPageCollection : IEnumerable
    {
        readonly XtraTabControl owner;
        readonly List<XtraTabPage> pages = new List<XtraTabPage>();
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }
        internal List<XtraTabPage> List => pages;
        public int Count => pages.Count;
        public XtraTabPage this[int index] => pages[index];
        public XtraTabPage this[string name] => pages.Find(p => p.Name == name);
        public XtraTabPage Add(string text) { var p = new XtraTabPage { Text = text }; Add(p); return p; }
        public XtraTabPage Add() => Add("");
        public void Add(XtraTabPage page) => Insert(pages.Count, page);
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) Add(p); }
        public void Insert(int index, XtraTabPage page)
        {
            if (page == null) return;
            if (pages.Contains(page)) { pages.Remove(page); index = Math.Min(index, pages.Count); }
            pages.Insert(index, page);
            if (page.Parent != owner) owner.Controls.Add(page);
            owner.OnPagesChanged();
        }
        public void Remove(XtraTabPage page)
        {
            if (!pages.Remove(page)) return;
            if (page.Parent == owner) owner.Controls.Remove(page);
            owner.OnPagesChanged();
        }
        public void RemoveAt(int index) => Remove(pages[index]);
        public void Clear() { foreach (var p in pages.ToArray()) Remove(p); }
        public int IndexOf(XtraTabPage page) => pages.IndexOf(page);
        public bool Contains(XtraTabPage page) => pages.Contains(page);
        public void Move(int newIndex, XtraTabPage page) { pages.Remove(page); pages.Insert(Math.Min(newIndex, pages.Count), page); owner.OnPagesChanged(); }
        public IEnumerator GetEnumerator() => pages.GetEnumerator();
    }

    /// <summary>A tab control: headers across the top, the selected page below; a click on a header selects
    /// its page and raises SelectedPageChanging/SelectedPageChanged.</summary>
    [DefaultEvent("SelectedPageChanged")]
    public class XtraTabControl : Control, ISupportInitialize
    {
        XtraTabPage selected;
        readonly List<KeyValuePair<XtraTabPage, Rectangle>> headers = new List<KeyValuePair<XtraTabPage, Rectangle>>();
        int headerHeight = 22;
        bool initializing;

        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            LookAndFeel = new UserLookAndFeel(this);
            Appearance.Changed += (s, e) => { Appearance.ApplyTo(this); LayoutPages(); };
            foreach (var a in AppearancePage.All) a.Changed += (s, e) => LayoutPages();
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.Selectable, true);
            Size = new Size(300, 200);
        }

        public XtraTabPageCollection TabPages { get; }
        public UserLookAndFeel LookAndFeel { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public DevExpress.Utils.Animation.ControlTransition Transition { get; } = new DevExpress.Utils.Animation.ControlTransition();
        public XtraTabPageImageOptions ImageOptions { get; } = new XtraTabPageImageOptions();
        public object Images { get; set; }
        /// <summary>
        /// HeaderLocation, HeaderOrientation, MultiLine and HeaderButtonsShowMode are only stored
        /// in this stub. LayoutPages always puts the headers on top and wraps them into as many
        /// rows as the width needs, whereas DevExpress places and arranges the headers by these
        /// settings.
        /// </summary>
        public TabHeaderLocation HeaderLocation { get; set; }
        public TabOrientation HeaderOrientation { get; set; }
        public DefaultBoolean ShowTabHeader { get; set; }
        public DefaultBoolean MultiLine { get; set; }
        public DefaultBoolean ShowHeaderFocus { get; set; }
        public TabButtonShowMode HeaderButtonsShowMode { get; set; }
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public DevExpress.XtraEditors.Controls.BorderStyles BorderStylePage { get; set; }
        /// <summary>
        /// In this stub PaintStyleName is a bool with no effect; in DevExpress it is a string
        /// naming the paint style.
        /// </summary>
        public bool PaintStyleName { get; set; }
        public int TabPageWidth { get; set; }

        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;
        /// <summary>
        /// This stub draws no close buttons and never raises CloseButtonClick, unlike DevExpress,
        /// which raises it when a close button in a header is clicked.
        /// </summary>
        public event EventHandler CloseButtonClick;

        public void BeginInit() { initializing = true; }
        public void EndInit()
        {
            if (selected == null || !TabPages.Contains(selected) || !selected.PageVisible)
            {
                var vis = VisiblePages;
                selected = vis.Count > 0 ? vis[0] : null;
            }
            initializing = false;
            LayoutPages();
        }

        List<XtraTabPage> VisiblePages => TabPages.List.FindAll(p => p.PageVisible);

        /// <summary>The page shown.</summary>
        [Browsable(false)]
        public XtraTabPage SelectedTabPage
        {
            get => selected;
            set => SelectPage(value, false);
        }
        [Browsable(false)]
        public int SelectedTabPageIndex
        {
            get => selected == null ? -1 : TabPages.IndexOf(selected);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; }
        }

        bool SelectPage(XtraTabPage page, bool byUser)
        {
            if (page == selected) return true;
            if (page != null && (!TabPages.Contains(page) || !page.PageVisible)) return false;
            var prev = selected;
            if (!initializing)
            {
                var e = new TabPageChangingEventArgs(prev, page);
                SelectedPageChanging?.Invoke(this, e);
                if (e.Cancel) return false;
            }
            selected = page;
            LayoutPages();
            if (!initializing) SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(prev, page));
            return true;
        }

        internal void OnPagesChanged()
        {
            if (selected != null && (!TabPages.Contains(selected) || !selected.PageVisible)) selected = null;
            if (selected == null)
            {
                var first = VisiblePages.Count > 0 ? VisiblePages[0] : null;
                if (first != null)
                {
                    if (initializing) selected = first; else SelectPage(first, false);
                }
            }
            LayoutPages();
        }

        internal void OnPageVisibilityChanged(XtraTabPage page)
        {
            if (!page.PageVisible && page == selected)
            {
                var vis = VisiblePages;
                var next = vis.Count > 0 ? vis[0] : null;
                if (!SelectPage(next, false)) { selected = next; }
            }
            else if (page.PageVisible && selected == null) SelectPage(page, false);
            LayoutPages();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is XtraTabPage p)
            {
                if (!TabPages.Contains(p)) TabPages.Add(p);
                else LayoutPages();
            }
        }
        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            if (e.Control is XtraTabPage p && TabPages.Contains(p)) TabPages.Remove(p);
        }

        Font HeaderFont(XtraTabPage p, bool active)
        {
            if (active && p.Appearance.HeaderActive.HasFont) return p.Appearance.HeaderActive.Font;
            if (active && AppearancePage.HeaderActive.HasFont) return AppearancePage.HeaderActive.Font;
            if (p.Appearance.Header.HasFont) return p.Appearance.Header.Font;
            if (AppearancePage.Header.HasFont) return AppearancePage.Header.Font;
            return Font;
        }
        Image HeaderImage(XtraTabPage p) => p.ImageOptions.Image ?? ImageCollection.GetImageListImage(Images, p.ImageOptions.ImageIndex);

        /// <summary>Works out the header boxes (wrapping into rows) and puts the selected page below them.</summary>
        internal void LayoutPages()
        {
            headers.Clear();
            bool show = ShowTabHeader != DefaultBoolean.False;
            int x = 2, y = 2, rowH = 0;
            if (show)
            {
                foreach (var p in VisiblePages)
                {
                    var f = HeaderFont(p, p == selected);
                    var img = HeaderImage(p);
                    var ts = TextRenderer.MeasureText(p.Text ?? "", f);
                    int imgW = img != null ? Math.Min(img.Width, 32) + 4 : 0;
                    int w = p.TabPageWidth > 0 ? p.TabPageWidth : TabPageWidth > 0 ? TabPageWidth : ts.Width + imgW + 14;
                    int h = Math.Max(ts.Height, img != null ? Math.Min(img.Height, 32) : 0) + 8;
                    if (x + w > Width - 2 && x > 2) { x = 2; y += rowH; rowH = 0; }
                    headers.Add(new KeyValuePair<XtraTabPage, Rectangle>(p, new Rectangle(x, y, w, h)));
                    x += w; rowH = Math.Max(rowH, h);
                }
            }
            headerHeight = show ? y + Math.Max(rowH, Font.Height + 8) : 0;
            var client = new Rectangle(1, headerHeight, Math.Max(0, Width - 2), Math.Max(0, Height - headerHeight - 1));
            foreach (var p in TabPages.List)
            {
                if (p == selected)
                {
                    p.Bounds = client;
                    p.ShowContent(true);
                    p.BringToFront();
                }
                else p.ShowContent(false);
            }
            Invalidate();
        }

        /// <summary>The area the pages take.</summary>
        public override Rectangle DisplayRectangle => new Rectangle(1, headerHeight, Math.Max(0, Width - 2), Math.Max(0, Height - headerHeight - 1));

        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); LayoutPages(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); LayoutPages(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            foreach (var kv in headers)
            {
                var p = kv.Key; var r = kv.Value;
                bool active = p == selected;
                // Header colours come only from the page's own Header and HeaderActive
                // appearances, falling back to system colours. AppearancePage colours and the
                // HeaderHotTracked appearance are never used when painting here, unlike
                // DevExpress, which applies them to the headers.
                var back = active ? (p.Appearance.HeaderActive.HasBackColor ? p.Appearance.HeaderActive.BackColor : SystemColors.Window)
                                  : (p.Appearance.Header.HasBackColor ? p.Appearance.Header.BackColor : SystemColors.Control);
                var hr = active ? new Rectangle(r.X, r.Y, r.Width, r.Height + 1) : new Rectangle(r.X, r.Y + 2, r.Width, r.Height - 2);
                using (var b = new SolidBrush(back)) g.FillRectangle(b, hr);
                g.DrawRectangle(SystemPens.ControlDark, hr.X, hr.Y, hr.Width - 1, hr.Height - 1);
                int tx = hr.X + 6;
                var img = HeaderImage(p);
                if (img != null)
                {
                    int ih = Math.Min(img.Height, Math.Min(32, hr.Height - 4));
                    int iw = img.Height > 0 ? img.Width * ih / img.Height : img.Width;
                    g.DrawImage(img, new Rectangle(tx, hr.Y + (hr.Height - ih) / 2, iw, ih));
                    tx += iw + 4;
                }
                var fore = !p.PageEnabled || !Enabled ? SystemColors.GrayText
                    : active && p.Appearance.HeaderActive.HasForeColor ? p.Appearance.HeaderActive.ForeColor
                    : p.Appearance.Header.HasForeColor ? p.Appearance.Header.ForeColor : ForeColor;
                TextRenderer.DrawText(g, p.Text ?? "", HeaderFont(p, active), new Rectangle(tx, hr.Y, hr.Right - tx - 2, hr.Height), fore,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
                if (active && Focused) ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(hr, -3, -3));
            }
            if (headerHeight > 0) g.DrawRectangle(SystemPens.ControlDark, 0, headerHeight, Width - 1, Math.Max(0, Height - headerHeight - 1));
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            foreach (var kv in headers)
                if (kv.Value.Contains(e.Location) && kv.Key.PageEnabled)
                {
                    Focus();
                    SelectPage(kv.Key, true);
                    return;
                }
        }

        protected override bool IsInputKey(Keys keyData) => keyData == Keys.Left || keyData == Keys.Right || base.IsInputKey(keyData);
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Left || e.KeyCode == Keys.Right || (e.Control && e.KeyCode == Keys.Tab))
            {
                var vis = VisiblePages.FindAll(p => p.PageEnabled);
                if (vis.Count == 0) return;
                int i = vis.IndexOf(selected);
                i = e.KeyCode == Keys.Left || (e.Control && e.Shift) ? (i <= 0 ? vis.Count - 1 : i - 1) : (i + 1) % vis.Count;
                SelectPage(vis[i], true);
                e.Handled = true;
            }
        }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }
    }
}
