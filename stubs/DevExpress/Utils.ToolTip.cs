// Stands in for the DevExpress WinForms controls (DevExpress.Utils tooltips: ToolTipController, SuperToolTip),
// built on Windows Forms' ToolTip.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum ToolTipType { Default = 0, Standard = 1, SuperTip = 2, Flyout = 3 }
    public enum ToolTipStyle { Default = 0, WindowsXP = 1, Office2003 = 2, Windows7 = 3, Windows8 = 4 }
    public enum ToolTipAnchor { Default = 0, Object = 1, Cursor = 2 }
    public enum ToolTipLocation
    {
        Default = 0, BottomLeft, BottomCenter, BottomRight, TopLeft, TopCenter, TopRight,
        LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, Fixed
    }
    public enum ToolTipIconType { None = 0, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }
    public enum ToolTipIconSize { Small = 0, Large = 1 }

    /// <summary>One part of a SuperToolTip.</summary>
    public abstract class BaseToolTipItem
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public virtual string GetPlainText() => "";
    }

    public class ToolTipItem : BaseToolTipItem
    {
        public string Text { get; set; } = "";
        public Image Image { get; set; }
        public Image Icon { get; set; }
        public int LeftIndent { get; set; }
        public DefaultBoolean AllowHtmlText { get; set; }
        public Font Font { get => Appearance.Font; set => Appearance.Font = value; }
        public override string GetPlainText() => Text ?? "";
    }
    public class ToolTipTitleItem : ToolTipItem { }
    /// <summary>
    /// A separator becomes a row of dashes in the plain-text tooltip, where DevExpress draws a
    /// line.
    /// </summary>
    public class ToolTipSeparatorItem : BaseToolTipItem { public override string GetPlainText() => "----------"; }

    public class ToolTipItemCollection : CollectionBase
    {
        public BaseToolTipItem this[int index] => (BaseToolTipItem)List[index];
        public BaseToolTipItem Add(BaseToolTipItem item) { List.Add(item); return item; }
        public ToolTipItem Add(string text) { var i = new ToolTipItem { Text = text }; List.Add(i); return i; }
        public ToolTipTitleItem AddTitle(string text) { var i = new ToolTipTitleItem { Text = text }; List.Add(i); return i; }
        public ToolTipSeparatorItem AddSeparator() { var i = new ToolTipSeparatorItem(); List.Add(i); return i; }
        public void Insert(int index, BaseToolTipItem item) => List.Insert(index, item);
        public void Remove(BaseToolTipItem item) => List.Remove(item);
    }

    /// <summary>A tooltip made of a title, text items and separators.</summary>
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public int MaxWidth { get; set; }
        public bool FixedTooltipWidth { get; set; }
        public DefaultBoolean AllowHtmlText { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool IsEmpty => Items.Count == 0;

        /// <summary>The tooltip's text as lines of plain text (HTML tags dropped, &lt;br&gt; as line breaks).</summary>
        public override string ToString()
        {
            var sb = new StringBuilder();
            foreach (BaseToolTipItem item in Items)
            {
                if (sb.Length > 0) sb.Append(Environment.NewLine);
                sb.Append(ToolTipController.PlainText(item.GetPlainText()));
            }
            return sb.ToString();
        }
    }

    public class ToolTipControllerShowEventArgs : EventArgs
    {
        public ToolTipControllerShowEventArgs() { }
        public ToolTipControllerShowEventArgs(Control control, object obj, string toolTip)
        {
            SelectedControl = control; SelectedObject = obj; ToolTip = toolTip;
        }
        public string ToolTip { get; set; }
        public string Title { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public Control SelectedControl { get; set; }
        public object SelectedObject { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public ToolTipLocation ToolTipLocation { get; set; }
        public ToolTipIconType IconType { get; set; }
        public bool ShowBeak { get; set; }
        public bool AutoHide { get; set; } = true;
        public DefaultBoolean AllowHtmlText { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Always null in this stub, whereas DevExpress returns an image options object.
        /// </summary>
        public Image ImageOptions => null;
        public bool Show { get; set; } = true;
    }
    public delegate void ToolTipControllerBeforeShowEventHandler(object sender, ToolTipControllerShowEventArgs e);

    /// <summary>Shows the tooltips of the controls it serves (through a Windows Forms ToolTip), raising
    /// BeforeShow first so a handler can change or cancel the text.</summary>
    public class ToolTipController : Component
    {
        static ToolTipController defaultController;
        public static ToolTipController DefaultController => defaultController ?? (defaultController = new ToolTipController());

        readonly ToolTip tip = new ToolTip();
        readonly Dictionary<Control, string> texts = new Dictionary<Control, string>();
        readonly Dictionary<Control, SuperToolTip> superTips = new Dictionary<Control, SuperToolTip>();
        readonly Dictionary<Control, string> titles = new Dictionary<Control, string>();
        Control shownFor;

        public ToolTipController() { tip.ShowAlways = true; }
        public ToolTipController(IContainer container) : this() { container?.Add(this); }

        public event ToolTipControllerBeforeShowEventHandler BeforeShow;
        /// <summary>
        /// Never raised in this stub, unlike DevExpress, which raises it to ask for the tooltip of
        /// the object under the mouse.
        /// </summary>
        public event EventHandler GetActiveObjectInfo;

        /// <summary>
        /// Neither appearance is read: the Windows Forms ToolTip shows the text in its own font and
        /// colours, unlike DevExpress, which paints with these.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public bool Active { get => tip.Active; set => tip.Active = value; }
        /// <summary>
        /// No effect on hover tooltips here, since they are shown by ToolTip.Show after the
        /// control's MouseHover event. The delay before they appear is therefore the system hover
        /// time.
        /// </summary>
        public int InitialDelay { get => tip.InitialDelay; set => tip.InitialDelay = Math.Max(0, value); }
        public int AutoPopDelay { get => tip.AutoPopDelay; set => tip.AutoPopDelay = Math.Max(0, value); }
        public int ReshowDelay { get => tip.ReshowDelay; set => tip.ReshowDelay = Math.Max(0, value); }
        public bool ShowBeak { get; set; }
        /// <summary>
        /// Of ShowShadow through UseWindowStyle, only ToolTipType, ToolTipAnchor and
        /// ToolTipLocation change what is shown. The rest are stored only.
        /// </summary>
        public bool ShowShadow { get; set; }
        public int RoundRadius { get; set; }
        public bool Rounded { get; set; }
        public bool KeepWhileHovered { get; set; }
        public bool AllowHtmlText { get; set; }
        public DefaultBoolean CloseOnClick { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public ToolTipStyle ToolTipStyle { get; set; }
        public ToolTipAnchor ToolTipAnchor { get; set; }
        public ToolTipLocation ToolTipLocation { get; set; }
        public ToolTipIconType IconType { get; set; }
        public ToolTipIconSize IconSize { get; set; }
        public bool UseWindowStyle { get; set; }

        internal static string PlainText(string s)
        {
            if (string.IsNullOrEmpty(s)) return "";
            s = Regex.Replace(s, @"<\s*br\s*/?\s*>", "\n", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"<[^>]*>", "");
            return s.Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&");
        }

        void Hook(Control c)
        {
            if (c == null || texts.ContainsKey(c) || superTips.ContainsKey(c)) return;
            c.MouseHover += OnHover;
            c.MouseLeave += OnLeave;
            c.MouseDown += OnLeave;
            c.Disposed += (s, e) => { texts.Remove(c); superTips.Remove(c); titles.Remove(c); };
        }

        public void SetToolTip(Control control, string text)
        {
            if (control == null) return;
            Hook(control);
            texts[control] = text ?? "";
        }
        public string GetToolTip(Control control) => control != null && texts.TryGetValue(control, out var t) ? t : "";
        public void SetTitle(Control control, string title) { if (control == null) return; Hook(control); titles[control] = title; if (!texts.ContainsKey(control)) texts[control] = ""; }
        public string GetTitle(Control control) => control != null && titles.TryGetValue(control, out var t) ? t : "";
        public void SetSuperTip(Control control, SuperToolTip superTip)
        {
            if (control == null) return;
            Hook(control);
            if (superTip == null) superTips.Remove(control); else superTips[control] = superTip;
        }
        public SuperToolTip GetSuperTip(Control control) => control != null && superTips.TryGetValue(control, out var t) ? t : null;
        /// <summary>
        /// Both ignore their arguments, while DevExpress keeps these per-control settings.
        /// </summary>
        public void SetAllowHtmlText(Control control, DefaultBoolean value) { }
        public void SetToolTipIconType(Control control, ToolTipIconType value) { }

        void OnHover(object sender, EventArgs e)
        {
            var c = sender as Control;
            if (c == null) return;
            var args = new ToolTipControllerShowEventArgs(c, c, GetToolTip(c))
            {
                SuperTip = GetSuperTip(c), Title = GetTitle(c), ToolTipType = ToolTipType,
                ToolTipLocation = ToolTipLocation, ShowBeak = ShowBeak, AllowHtmlText = AllowHtmlText ? DefaultBoolean.True : DefaultBoolean.Default
            };
            ShowHint(args, c);
        }
        void OnLeave(object sender, EventArgs e) => HideHint();

        /// <summary>Raises BeforeShow and shows the (possibly changed) text next to the control or cursor.</summary>
        public void ShowHint(ToolTipControllerShowEventArgs args, Control control)
        {
            if (!Active) return;
            BeforeShow?.Invoke(this, args);
            if (!args.Show) return;
            // HTML is never rendered: tags are stripped and a SuperToolTip is flattened to lines
            // of text.
            string text = args.SuperTip != null && !args.SuperTip.IsEmpty && (ToolTipType == ToolTipType.SuperTip || string.IsNullOrEmpty(args.ToolTip))
                ? args.SuperTip.ToString() : PlainText(args.ToolTip);
            if (!string.IsNullOrEmpty(args.Title)) text = PlainText(args.Title) + (string.IsNullOrEmpty(text) ? "" : Environment.NewLine + text);
            if (string.IsNullOrEmpty(text)) return;
            var target = control ?? args.SelectedControl;
            if (target == null || !target.IsHandleCreated) return;
            // With ToolTipAnchor Object, any location other than the three Right ones puts the tip
            // below the control. So Top and Left locations are not honoured as in DevExpress.
            Point p = ToolTipAnchor == ToolTipAnchor.Cursor || ToolTipAnchor == ToolTipAnchor.Default
                ? target.PointToClient(new Point(Cursor.Position.X + 12, Cursor.Position.Y + 18))
                : (ToolTipLocation == ToolTipLocation.RightTop || ToolTipLocation == ToolTipLocation.RightCenter || ToolTipLocation == ToolTipLocation.RightBottom
                    ? new Point(target.Width + 2, 0) : new Point(0, target.Height + 2));
            shownFor = target;
            tip.Show(text, target, p, AutoPopDelay > 0 ? AutoPopDelay : 5000);
        }
        public void ShowHint(ToolTipControllerShowEventArgs args) => ShowHint(args, args.SelectedControl);
        public void ShowHint(string toolTip) => ShowHint(toolTip, Cursor.Position);
        /// <summary>
        /// Shows nothing while no form of the application is active.
        /// </summary>
        public void ShowHint(string toolTip, Point screenPoint)
        {
            var f = Form.ActiveForm;
            if (f == null || string.IsNullOrEmpty(toolTip)) return;
            var args = new ToolTipControllerShowEventArgs(f, null, toolTip);
            BeforeShow?.Invoke(this, args);
            if (!args.Show || string.IsNullOrEmpty(args.ToolTip)) return;
            shownFor = f;
            tip.Show(PlainText(args.ToolTip), f, f.PointToClient(new Point(screenPoint.X + 12, screenPoint.Y + 18)), AutoPopDelay > 0 ? AutoPopDelay : 5000);
        }
        public void HideHint()
        {
            if (shownFor != null && !shownFor.IsDisposed) tip.Hide(shownFor);
            shownFor = null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) tip.Dispose();
            base.Dispose(disposing);
        }
    }
}
