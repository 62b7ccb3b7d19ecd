// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors: XtraForm, panels, group box,
// scrollable container, label, buttons, message box and file dialogs), built on Windows Forms.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>The icon settings of an XtraForm.</summary>
    public class FormIconOptions
    {
        readonly Form form;
        Image image;
        internal FormIconOptions(Form form) { this.form = form; }
        public Icon Icon { get => form.Icon; set { if (value != null) form.Icon = value; } }
        public Image Image
        {
            get => image;
            set
            {
                image = value;
                if (value is Bitmap b) { try { form.Icon = Icon.FromHandle(b.GetHicon()); } catch (Exception) { /* no icon from this image on this platform */ } }
            }
        }
        public bool ShowIcon { get => form.ShowIcon; set => form.ShowIcon = value; }
        public object SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
    }

    /// <summary>A form with a look (skin name), an Appearance (back colour, font) and IconOptions.</summary>
    public class XtraForm : Form
    {
        public XtraForm()
        {
            LookAndFeel = new UserLookAndFeel(this);
            IconOptions = new FormIconOptions(this);
            Appearance.Changed += (s, e) => Appearance.ApplyTo(this);
        }
        public UserLookAndFeel LookAndFeel { get; }
        public FormIconOptions IconOptions { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DefaultBoolean AllowMdiBar { get; set; }
        /// <summary>
        /// AllowFormSkin is only stored: the stub always keeps the system title bar and border,
        /// while DevExpress draws the skinned frame when it is true.
        /// </summary>
        public bool AllowFormSkin { get; set; } = true;
        public bool AllowFormGlass { get; set; }
        public DefaultBoolean ShowMdiChildCaptionInParentTitle { get; set; }
        public string MdiChildCaptionFormatString { get; set; } = "{1} - {0}";
        public Color InactiveGlowColor { get; set; }
        public Color ActiveGlowColor { get; set; }
        public object FormBorderEffect { get; set; }
        public DefaultBoolean CloseBox { get => ControlBox ? DefaultBoolean.True : DefaultBoolean.False; set => ControlBox = value != DefaultBoolean.False; }

        // A modal form that ends by Hide() or Dispose() with no DialogResult ends with Cancel, as on Windows:
        // under Mono only then are the forms ShowDialog disabled enabled again.
        protected override void SetVisibleCore(bool value)
        {
            if (!value && Modal && DialogResult == DialogResult.None) DialogResult = DialogResult.Cancel;
            base.SetVisibleCore(value);
        }
        // A modal form disposed from one of its own handlers (Me.Dispose() inside ShowDialog) is hidden at once and
        // disposed when ShowDialog ends: under Mono, destroying the handle inside the dialog's own loop posts a quit
        // that ends the next modal box at once (a question the handler asks returns unanswered), and ShowDialog then
        // fails on the disposed form.
        bool disposeWhenClosed;
        protected override void Dispose(bool disposing)
        {
            if (disposing && Modal && IsHandleCreated) { disposeWhenClosed = true; Visible = false; return; }
            if (disposing && Modal && DialogResult == DialogResult.None) DialogResult = DialogResult.Cancel;
            base.Dispose(disposing);
        }
        protected override void DestroyHandle()
        {
            base.DestroyHandle();
            if (disposeWhenClosed) { disposeWhenClosed = false; Dispose(); }
        }
    }

    /// <summary>A panel with an Appearance (back colour, font) and a look.</summary>
    public class XtraPanel : Panel
    {
        public XtraPanel()
        {
            LookAndFeel = new UserLookAndFeel(this);
            Appearance.Changed += (s, e) => OnAppearanceChanged();
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }
        public UserLookAndFeel LookAndFeel { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        protected virtual void OnAppearanceChanged() { Appearance.ApplyTo(this); Invalidate(); }
        [Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
        public override string Text { get => base.Text; set { base.Text = value; Invalidate(); } }
        public string ToolTip { get; set; } = "";
        public ToolTipController ToolTipController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public bool UseDisabledStatePainter { get; set; } = true;
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            if (Appearance.HasBackColor && !Appearance.BackColor2.IsEmpty && ClientSize.Width > 0 && ClientSize.Height > 0)
                using (var b = new System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Appearance.BackColor, Appearance.BackColor2, Appearance.GradientMode))
                    e.Graphics.FillRectangle(b, ClientRectangle);
        }
    }

    /// <summary>A panel with a border (BorderStyles).</summary>
    public class PanelControl : XtraPanel, ISupportInitialize
    {
        BorderStyles borderStyle;
        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; Invalidate(); }
        }
        public ContentAlignment ContentImageAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public Image ContentImage { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (ContentImage != null) e.Graphics.DrawImage(ContentImage, AlignRect(ContentImage.Size, ClientRectangle, ContentImageAlignment));
            if (borderStyle != BorderStyles.NoBorder && ClientSize.Width > 1 && ClientSize.Height > 1)
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, borderStyle == BorderStyles.Style3D ? ButtonBorderStyle.Inset : ButtonBorderStyle.Solid);
        }
        internal static Rectangle AlignRect(Size s, Rectangle r, ContentAlignment a)
        {
            int x = r.X, y = r.Y;
            int ai = (int)a, col = 0, row = 0;
            for (int i = 0; i < 12; i++) if (ai == (1 << i)) { row = i / 4; col = i % 4; }
            if (col == 1) x = r.X + (r.Width - s.Width) / 2; else if (col == 2) x = r.Right - s.Width;
            if (row == 1) y = r.Y + (r.Height - s.Height) / 2; else if (row == 2) y = r.Bottom - s.Height;
            return new Rectangle(new Point(x, y), s);
        }
    }

    public class GroupCaptionImageOptions
    {
        public Image Image { get; set; }
        public GroupElementLocation Location { get; set; }
    }

    /// <summary>A panel with a caption bar (Text) drawn in AppearanceCaption's font; children sit below it.</summary>
    public class GroupControl : PanelControl
    {
        public GroupControl()
        {
            AppearanceCaption.Changed += (s, e) => { PerformLayout(); Invalidate(); };
            base.BorderStyle = BorderStyles.Default;
        }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public GroupCaptionImageOptions CaptionImageOptions { get; } = new GroupCaptionImageOptions();
        public bool ShowCaption { get; set; } = true;
        /// <summary>
        /// CaptionLocation and GroupStyle are only stored: the caption bar is always drawn across
        /// the top in one style, while DevExpress can put the caption on any side and draws each
        /// GroupStyle differently.
        /// </summary>
        public DevExpress.Utils.Locations CaptionLocation { get; set; }
        public GroupStyle GroupStyle { get; set; }
        public string Caption { get => Text; set => Text = value; }
        Font CaptionFont => AppearanceCaption.HasFont ? AppearanceCaption.Font : Font;
        int CaptionHeight => ShowCaption ? CaptionFont.Height + 6 : 0;
        public override Rectangle DisplayRectangle
        {
            get
            {
                var r = base.DisplayRectangle;
                int h = CaptionHeight;
                return new Rectangle(r.X + 2, r.Y + h, Math.Max(0, r.Width - 4), Math.Max(0, r.Height - h - 2));
            }
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!ShowCaption) return;
            var bar = new Rectangle(0, 0, ClientSize.Width, CaptionHeight);
            var baseColor = BackColor.A == 0 ? SystemColors.Control : BackColor;
            using (var b = new SolidBrush(AppearanceCaption.HasBackColor ? AppearanceCaption.BackColor : Color.FromArgb(baseColor.R * 9 / 10, baseColor.G * 9 / 10, baseColor.B * 9 / 10)))
                e.Graphics.FillRectangle(b, bar);
            int x = 4;
            if (CaptionImageOptions.Image != null)
            {
                var img = CaptionImageOptions.Image;
                int h = Math.Min(img.Height, bar.Height - 2);
                e.Graphics.DrawImage(img, new Rectangle(x, (bar.Height - h) / 2, img.Height > 0 ? img.Width * h / img.Height : img.Width, h));
                x += h + 4;
            }
            TextRenderer.DrawText(e.Graphics, Text, CaptionFont, new Rectangle(x, 0, bar.Width - x - 2, bar.Height),
                AppearanceCaption.HasForeColor ? AppearanceCaption.ForeColor : ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, bar.Bottom - 1, bar.Width, bar.Bottom - 1);
        }
    }
    public enum GroupStyle { Default = 0, Light, Title, Card }

    /// <summary>A container that scrolls its children (AutoScroll on).</summary>
    public class XtraScrollableControl : XtraPanel
    {
        public XtraScrollableControl() { AutoScroll = true; }
        /// <summary>
        /// FireScrollEventOnMouseWheel is only stored here, while in DevExpress a true value makes
        /// a mouse-wheel scroll raise the Scroll event.
        /// </summary>
        public bool FireScrollEventOnMouseWheel { get; set; }
        public bool AlwaysScrollActiveControlIntoView { get; set; } = true;
        public void BeginUpdate() => SuspendLayout();
        public void EndUpdate() => ResumeLayout(true);
    }

    /// <summary>A label: Appearance gives font, colours and alignment; AutoSizeMode how it sizes.</summary>
    public class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode;
        public LabelControl()
        {
            LookAndFeel = new UserLookAndFeel(this);
            Appearance.Changed += (s, e) => ApplyAppearance();
            AppearanceDisabled.Changed += (s, e) => ApplyAppearance();
            AutoSize = true;
            BackColor = Color.Transparent;
        }
        public UserLookAndFeel LookAndFeel { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public LabelControlImageOptions ImageOptions { get; } = new LabelControlImageOptions();
        /// <summary>
        /// AllowHtmlString and LineVisible are only stored: the text is drawn plain and no line is
        /// drawn, while DevExpress formats HTML tags when AllowHtmlString is True and draws a line
        /// beside the text when LineVisible is set.
        /// </summary>
        public DefaultBoolean AllowHtmlString { get; set; }
        public bool LineVisible { get; set; }
        public new BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// ToolTip, ToolTipController and SuperTip are kept but never shown in this stub, unlike
        /// DevExpress, which shows them on hover, and unlike SimpleButton here, whose setters pass
        /// them on.
        /// </summary>
        public string ToolTip { get; set; } = "";
        public ToolTipController ToolTipController { get; set; }
        public SuperToolTip SuperTip { get; set; }

        /// <summary>None: keeps its size; Vertical: wraps and grows down; Default/Horizontal: fits its text.</summary>
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; FitVertical(); }
        }

        void ApplyAppearance()
        {
            var a = Enabled || !AppearanceDisabled.HasForeColor ? Appearance : AppearanceDisabled;
            if (Appearance.HasFont && !Equals(Font, Appearance.Font)) Font = Appearance.Font;
            if (Appearance.HasBackColor) BackColor = Appearance.BackColor;
            if (a.HasForeColor) ForeColor = a.ForeColor;
            var fb = TextAlign;
            TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.TopLeft);
            FitVertical();
            Invalidate();
        }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); ApplyAppearance(); }

        void FitVertical()
        {
            if (autoSizeMode != LabelAutoSizeMode.Vertical || Width <= 0) return;
            var s = TextRenderer.MeasureText(Text ?? "", Font, new Size(Width - Padding.Horizontal, int.MaxValue), TextFormatFlags.WordBreak);
            int h = s.Height + Padding.Vertical;
            if (h != Height) Height = h;
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); FitVertical(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); FitVertical(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); FitVertical(); }
    }
    public class LabelControlImageOptions
    {
        public Image Image { get; set; }
        public ContentAlignment Alignment { get; set; }
        public object ImageList { get; set; }
        public int ImageIndex { get; set; } = -1;
    }

    /// <summary>A label that looks like a link; a click raises Click (and HyperlinkClick).</summary>
    public class HyperlinkLabelControl : LabelControl
    {
        public HyperlinkLabelControl()
        {
            Cursor = Cursors.Hand;
            ForeColor = Color.Blue;
            Font = new Font(Font, FontStyle.Underline);
        }
        public bool LinkVisited { get; set; }
        public Color LinkVisitedColor { get; set; } = Color.Purple;
        public event EventHandler HyperlinkClick;
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            HyperlinkClick?.Invoke(this, e);
        }
    }

    /// <summary>The image settings of a button.</summary>
    public class SimpleButtonImageOptions
    {
        internal event EventHandler Changed;
        Image image; ImageLocation location; object imageList; int imageIndex = -1;
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public Image Image { get => image; set { image = value; Raise(); } }
        public ImageLocation Location { get => location; set { location = value; Raise(); } }
        public object ImageList { get => imageList; set { imageList = value; Raise(); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Raise(); } }
        public int ImageToTextIndent { get; set; } = 4;
        public ImageAlignToText ImageToTextAlignment { get; set; }
        public object SvgImage { get; set; }
        public Size SvgImageSize { get; set; }
        public Image LargeImage { get; set; }
        internal Image Current => image ?? ImageCollection.GetImageListImage(imageList, imageIndex);
    }

    /// <summary>A push button with ImageOptions, Appearance and a tooltip.</summary>
    public class SimpleButton : Button
    {
        string toolTip = ""; ToolTipController toolTipController; SuperToolTip superTip;
        bool hovered;
        public SimpleButton()
        {
            LookAndFeel = new UserLookAndFeel(this);
            ImageOptions.Changed += (s, e) => ApplyImage();
            Appearance.Changed += (s, e) => ApplyAppearance();
            AppearanceHovered.Changed += (s, e) => ApplyAppearance();
            UseVisualStyleBackColor = true;
        }
        public UserLookAndFeel LookAndFeel { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        BorderStyles buttonStyle;
        /// <summary>Flat styles draw a thin border (NoBorder none); Default and Style3D the raised button.</summary>
        public BorderStyles ButtonStyle
        {
            get => buttonStyle;
            set
            {
                buttonStyle = value;
                bool flat = value != BorderStyles.Default && value != BorderStyles.Style3D;
                FlatStyle = flat ? FlatStyle.Flat : FlatStyle.Standard;
                if (flat)
                {
                    FlatAppearance.BorderColor = SystemColors.ControlDark;
                    FlatAppearance.BorderSize = value == BorderStyles.NoBorder ? 0 : 1;
                }
            }
        }
        public bool AllowFocus { get => GetStyle(ControlStyles.Selectable); set => SetStyle(ControlStyles.Selectable, value); }
        /// <summary>
        /// AllowHtmlDraw is only stored, so HTML tags in Text appear as typed, while DevExpress
        /// formats them when it is true.
        /// </summary>
        public bool AllowHtmlDraw { get; set; }
        public DefaultBoolean AllowGlyphSkinning { get; set; }
        public BaseButtonPaintStyle PaintStyle { get; set; }
        public new Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public ImageLocation ImageLocation { get => ImageOptions.Location; set => ImageOptions.Location = value; }
        public string ToolTip { get => toolTip; set { toolTip = value ?? ""; ToolTipHelper.Apply(this, toolTipController, toolTip, superTip); } }
        public ToolTipController ToolTipController { get => toolTipController; set { toolTipController = value; ToolTipHelper.Apply(this, toolTipController, toolTip, superTip); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; ToolTipHelper.Apply(this, toolTipController, toolTip, superTip); } }
        public string ToolTipTitle { get; set; } = "";

        void ApplyImage()
        {
            base.Image = ImageOptions.Current;
            ImageLocationHelper.Apply(this, ImageOptions.Location, !string.IsNullOrEmpty(Text));
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (base.Image != null) ApplyImage(); }

        void ApplyAppearance()
        {
            var a = hovered && Enabled ? AppearanceHovered : Appearance;
            if (Appearance.HasFont && !Equals(Font, Appearance.Font)) Font = Appearance.Font;
            if (Appearance.HasBackColor) { BackColor = Appearance.BackColor; UseVisualStyleBackColor = false; }
            if (a.HasForeColor) ForeColor = a.ForeColor; else if (Appearance.HasForeColor) ForeColor = Appearance.ForeColor;
            else if (hovered == false && !Appearance.HasForeColor && AppearanceHovered.HasForeColor) ResetForeColor();
            TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleCenter);
        }
        protected override void OnMouseEnter(EventArgs e) { hovered = true; if (AppearanceHovered.HasForeColor) ApplyAppearance(); base.OnMouseEnter(e); }
        protected override void OnMouseLeave(EventArgs e) { hovered = false; if (AppearanceHovered.HasForeColor) ApplyAppearance(); base.OnMouseLeave(e); }
    }
    public enum BaseButtonPaintStyle { Default = 0, Light = 1 }

    /// <summary>A button that stays pressed (Checked). Buttons of one parent that share a GroupIndex (0 or
    /// more) act as one group: checking one releases the others.</summary>
    [DefaultEvent("CheckedChanged")]
    public class CheckButton : SimpleButton
    {
        bool isChecked; int groupIndex = -1;
        public event EventHandler CheckedChanged;
        public int GroupIndex { get => groupIndex; set { groupIndex = value; if (isChecked) ReleaseGroup(); } }
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                if (value) ReleaseGroup();
                Invalidate();
                OnCheckedChanged(EventArgs.Empty);
            }
        }
        protected virtual void OnCheckedChanged(EventArgs e) => CheckedChanged?.Invoke(this, e);
        void ReleaseGroup()
        {
            if (groupIndex < 0 || Parent == null) return;
            foreach (Control c in Parent.Controls)
                if (c != this && c is CheckButton b && b.groupIndex == groupIndex && b.Checked) b.Checked = false;
        }
        public void Toggle()
        {
            if (groupIndex >= 0 && isChecked) return;
            Checked = !isChecked;
        }
        protected override void OnClick(EventArgs e)
        {
            Toggle();
            base.OnClick(e);
        }
        protected override void OnPaint(PaintEventArgs pevent)
        {
            base.OnPaint(pevent);
            if (!isChecked) return;
            var r = ClientRectangle;
            using (var b = new SolidBrush(Color.FromArgb(60, SystemColors.Highlight))) pevent.Graphics.FillRectangle(b, r);
            r.Width -= 1; r.Height -= 1;
            using (var p = new Pen(SystemColors.Highlight, 2)) pevent.Graphics.DrawRectangle(p, r);
        }
    }

    /// <summary>Message boxes (Windows Forms MessageBox).</summary>
    public static class XtraMessageBox
    {
        /// <summary>
        /// AllowCustomLookAndFeel and AllowHtmlText are only stored: HTML tags in the text appear
        /// as written, while DevExpress formats them when AllowHtmlText is true.
        /// </summary>
        public static bool AllowCustomLookAndFeel { get; set; }
        public static bool AllowHtmlText { get; set; }
        /// <summary>
        /// Every Show overload hands off to the Windows Forms MessageBox, so the box has the system
        /// look, while the DevExpress XtraMessageBox shows its own skinned form.
        /// </summary>
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text) => MessageBox.Show(owner, text);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => MessageBox.Show(owner, text, caption);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(owner, text, caption, buttons);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(owner, text, caption, buttons, icon, defaultButton);
        /// <summary>
        /// The lookAndFeel argument is ignored in this stub, unlike DevExpress, which paints the
        /// box with that look and feel.
        /// </summary>
        public static DialogResult Show(UserLookAndFeel lookAndFeel, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(UserLookAndFeel lookAndFeel, IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
    }

    /// <summary>File dialogs (Windows Forms file dialogs).</summary>
    public abstract class XtraFileDialogBase : Component
    {
        protected abstract FileDialog Dialog { get; }
        public string Filter { get => Dialog.Filter; set => Dialog.Filter = value; }
        public int FilterIndex { get => Dialog.FilterIndex; set => Dialog.FilterIndex = value; }
        public string FileName { get => Dialog.FileName; set => Dialog.FileName = value; }
        public string[] FileNames => Dialog.FileNames;
        public string InitialDirectory { get => Dialog.InitialDirectory; set => Dialog.InitialDirectory = value; }
        public string Title { get => Dialog.Title; set => Dialog.Title = value; }
        public string DefaultExt { get => Dialog.DefaultExt; set => Dialog.DefaultExt = value; }
        public bool AddExtension { get => Dialog.AddExtension; set => Dialog.AddExtension = value; }
        public bool CheckFileExists { get => Dialog.CheckFileExists; set => Dialog.CheckFileExists = value; }
        public bool CheckPathExists { get => Dialog.CheckPathExists; set => Dialog.CheckPathExists = value; }
        public bool RestoreDirectory { get => Dialog.RestoreDirectory; set => Dialog.RestoreDirectory = value; }
        public object Tag { get; set; }
        public event CancelEventHandler FileOk { add => Dialog.FileOk += value; remove => Dialog.FileOk -= value; }
        public DialogResult ShowDialog() => Dialog.ShowDialog();
        public DialogResult ShowDialog(IWin32Window owner) => Dialog.ShowDialog(owner);
        public void Reset() => Dialog.Reset();
        protected override void Dispose(bool disposing) { if (disposing) Dialog.Dispose(); base.Dispose(disposing); }
    }
    public class XtraSaveFileDialog : XtraFileDialogBase
    {
        readonly SaveFileDialog dlg = new SaveFileDialog();
        public XtraSaveFileDialog() { }
        public XtraSaveFileDialog(IContainer container) { container?.Add(this); }
        protected override FileDialog Dialog => dlg;
        public bool OverwritePrompt { get => dlg.OverwritePrompt; set => dlg.OverwritePrompt = value; }
        public bool CreatePrompt { get => dlg.CreatePrompt; set => dlg.CreatePrompt = value; }
    }
}
