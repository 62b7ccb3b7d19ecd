// Stands in for the DevExpress WinForms controls (DevExpress.Utils: appearance, formats, common enums),
// built on Windows Forms.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True = 0, False = 1, Default = 2 }
    public enum HorzAlignment { Default = 0, Near = 1, Center = 2, Far = 3 }
    public enum VertAlignment { Default = 0, Top = 1, Center = 2, Bottom = 3 }
    public enum WordWrap { Default = 0, Wrap = 1, NoWrap = 2 }
    public enum Trimming { Default = 0, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum FormatType { None = 0, Numeric = 1, DateTime = 2, Custom = 3 }
    public enum GroupElementLocation { Default = 0, BeforeText = 1, AfterText = 2 }
    public enum EditorShowMode { Default = 0, MouseDown, MouseUp, Click, MouseDownFocused, DoubleClick }
    public enum Locations { Default = 0, Left, Top, Right, Bottom }

    /// <summary>Which of an appearance's values are in force.</summary>
    public class AppearanceOptions
    {
        internal AppearanceObject owner;
        bool useFont, useBackColor, useForeColor, useBorderColor, useTextOptions, useImage;
        void Set(ref bool field, bool value) { if (field == value) return; field = value; owner?.RaiseChanged(); }
        public bool UseFont { get => useFont; set => Set(ref useFont, value); }
        public bool UseBackColor { get => useBackColor; set => Set(ref useBackColor, value); }
        public bool UseForeColor { get => useForeColor; set => Set(ref useForeColor, value); }
        public bool UseBorderColor { get => useBorderColor; set => Set(ref useBorderColor, value); }
        public bool UseTextOptions { get => useTextOptions; set => Set(ref useTextOptions, value); }
        public bool UseImage { get => useImage; set => Set(ref useImage, value); }
        public void Assign(AppearanceOptions o)
        {
            useFont = o.useFont; useBackColor = o.useBackColor; useForeColor = o.useForeColor;
            useBorderColor = o.useBorderColor; useTextOptions = o.useTextOptions; useImage = o.useImage;
            owner?.RaiseChanged();
        }
    }

    /// <summary>Text layout options of an appearance.</summary>
    public class TextOptions
    {
        internal AppearanceObject owner;
        HorzAlignment h; VertAlignment v; WordWrap w; Trimming t;
        public HorzAlignment HAlignment { get => h; set { h = value; owner?.RaiseChanged(); } }
        public VertAlignment VAlignment { get => v; set { v = value; owner?.RaiseChanged(); } }
        public WordWrap WordWrap { get => w; set { w = value; owner?.RaiseChanged(); } }
        public Trimming Trimming { get => t; set { t = value; owner?.RaiseChanged(); } }
        public void Assign(TextOptions o) { h = o.h; v = o.v; w = o.w; t = o.t; owner?.RaiseChanged(); }

        /// <summary>The Windows Forms alignment these options stand for (Near/Default = left).</summary>
        public ContentAlignment ToContentAlignment(ContentAlignment fallback)
        {
            int col = h == HorzAlignment.Center ? 1 : h == HorzAlignment.Far ? 2 : h == HorzAlignment.Near ? 0 : -1;
            int row = v == VertAlignment.Center ? 1 : v == VertAlignment.Bottom ? 2 : v == VertAlignment.Top ? 0 : -1;
            int fb = (int)fallback; int fcol = 0, frow = 0;
            for (int i = 0; i < 12; i++) if (fb == (1 << i)) { frow = i / 4; fcol = i % 4; }
            if (col < 0) col = fcol; if (row < 0) row = frow;
            return (ContentAlignment)(1 << (row * 4 + col));
        }
    }

    /// <summary>Font, colours and text options of one element; Changed tells the owner to redraw.</summary>
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class AppearanceObject : IDisposable
    {
        Font font; Color backColor = Color.Empty, backColor2 = Color.Empty, foreColor = Color.Empty, borderColor = Color.Empty;
        Image image; System.Drawing.Drawing2D.LinearGradientMode gradientMode;
        public AppearanceObject()
        {
            Options = new AppearanceOptions { owner = this };
            TextOptions = new TextOptions { owner = this };
        }
        public event EventHandler Changed;
        internal void RaiseChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; }
        public Font Font
        {
            get => font ?? System.Windows.Forms.Control.DefaultFont;
            set { font = value; if (value != null) Options.UseFont = true; RaiseChanged(); }
        }
        public Color BackColor { get => backColor; set { backColor = value; if (!value.IsEmpty) Options.UseBackColor = true; RaiseChanged(); } }
        public Color BackColor2 { get => backColor2; set { backColor2 = value; RaiseChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; if (!value.IsEmpty) Options.UseForeColor = true; RaiseChanged(); } }
        public Color BorderColor { get => borderColor; set { borderColor = value; if (!value.IsEmpty) Options.UseBorderColor = true; RaiseChanged(); } }
        public Image Image { get => image; set { image = value; Options.UseImage = value != null; RaiseChanged(); } }
        public System.Drawing.Drawing2D.LinearGradientMode GradientMode { get => gradientMode; set { gradientMode = value; RaiseChanged(); } }
        public string FontStyleDelta { get; set; }
        public float FontSizeDelta { get; set; }

        /// <summary>True when a font was set and is in force.</summary>
        public bool HasFont => font != null && Options.UseFont;
        public bool HasBackColor => !backColor.IsEmpty && Options.UseBackColor;
        public bool HasForeColor => !foreColor.IsEmpty && Options.UseForeColor;

        public void Assign(AppearanceObject source)
        {
            if (source == null) return;
            font = source.font; backColor = source.backColor; backColor2 = source.backColor2;
            foreColor = source.foreColor; borderColor = source.borderColor; image = source.image;
            gradientMode = source.gradientMode;
            Options.Assign(source.Options); TextOptions.Assign(source.TextOptions);
            RaiseChanged();
        }
        public void Reset()
        {
            font = null; backColor = backColor2 = foreColor = borderColor = Color.Empty; image = null;
            Options.Assign(new AppearanceOptions()); TextOptions.Assign(new TextOptions());
        }
        public Font GetFont() => Font;
        public Color GetForeColor() => HasForeColor ? foreColor : SystemColors.ControlText;
        public Color GetBackColor() => HasBackColor ? backColor : SystemColors.Control;
        public virtual void Dispose() { }

        /// <summary>Puts the values in force onto a Windows Forms control.</summary>
        public void ApplyTo(System.Windows.Forms.Control c)
        {
            if (c == null) return;
            if (HasFont && !Equals(c.Font, font)) c.Font = font;
            if (HasBackColor && c.BackColor != backColor)
            {
                try { c.BackColor = backColor; } catch (ArgumentException) { }
            }
            if (HasForeColor && c.ForeColor != foreColor) c.ForeColor = foreColor;
        }
    }

    /// <summary>Format of a displayed or edited value.</summary>
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public IFormatProvider Format { get; set; }
        /// <summary>
        /// FormatType is never read here, so a non-empty FormatString formats the value even with
        /// FormatType None. In DevExpress a format string takes effect only with a FormatType other
        /// than None.
        /// </summary>
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (!string.IsNullOrEmpty(FormatString) && value is IFormattable f)
            {
                string fs = FormatString;
                if (fs.Contains("{")) return string.Format(Format, fs, value);
                return f.ToString(fs, Format);
            }
            return Convert.ToString(value);
        }
        public void Assign(FormatInfo o) { FormatType = o.FormatType; FormatString = o.FormatString; Format = o.Format; }
    }
}
