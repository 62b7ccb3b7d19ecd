// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors.Mask and DevExpress.Data.Mask:
// input masks of text editors), built on .NET regular expressions.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text.RegularExpressions;

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None = 0, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom, TimeSpan, TimeSpanAdvancingCaret, DateOnly, TimeOnly }

    /// <summary>The input mask of a text editor; IsAcceptable says whether a text may stand in the box.</summary>
    public class MaskProperties
    {
        public MaskType MaskType { get; set; }
        public string EditMask { get; set; } = "";
        public bool UseMaskAsDisplayFormat { get; set; }
        public bool IgnoreMaskBlank { get; set; } = true;
        public bool SaveLiteral { get; set; } = true;
        public bool ShowPlaceHolders { get; set; } = true;
        public char PlaceHolder { get; set; } = '_';
        public bool BeepOnError { get; set; }
        public CultureInfo Culture { get; set; }

        public void Assign(MaskProperties m)
        {
            MaskType = m.MaskType; EditMask = m.EditMask; UseMaskAsDisplayFormat = m.UseMaskAsDisplayFormat;
            IgnoreMaskBlank = m.IgnoreMaskBlank; SaveLiteral = m.SaveLiteral; BeepOnError = m.BeepOnError;
        }

        /// <summary>True when text may stand in an editor with this mask (empty text always may).</summary>
        public bool IsAcceptable(string text)
        {
            if (string.IsNullOrEmpty(text)) return true;
            switch (MaskType)
            {
                case MaskType.RegEx:
                case MaskType.Regular:
                    if (string.IsNullOrEmpty(EditMask)) return true;
                    try { return Regex.IsMatch(text, "^(?:" + EditMask + ")$"); }
                    catch (ArgumentException) { return true; }
                case MaskType.Numeric:
                    var nfi = (Culture ?? CultureInfo.CurrentCulture).NumberFormat;
                    string s = text.Trim();
                    if (s == "-" || s == nfi.NegativeSign) return true;
                    return decimal.TryParse(s, NumberStyles.Number, Culture ?? CultureInfo.CurrentCulture, out _)
                        || (s.EndsWith(nfi.NumberDecimalSeparator) && decimal.TryParse(s.Substring(0, s.Length - 1), NumberStyles.Number, Culture ?? CultureInfo.CurrentCulture, out _));
                default:
                    return true;
            }
        }
    }

    /// <summary>Mask settings as name/value pairs (MaskManagerType, MaskManagerSignature ...).</summary>
    public class MaskSettings
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>();
        public void Set(string name, object value) => values[name] = value;
        public object Get(string name) => values.TryGetValue(name, out var v) ? v : null;
        public T Get<T>(string name) => values.TryGetValue(name, out var v) && v is T t ? t : default(T);
        public Type MaskManagerType => Get("MaskManagerType") as Type;
        /// <summary>The mask settings expressed as a MaskProperties (numeric manager: numeric mask).</summary>
        internal void ApplyTo(MaskProperties mask)
        {
            var t = MaskManagerType;
            if (t == typeof(DevExpress.Data.Mask.NumericMaskManager)) mask.MaskType = MaskType.Numeric;
            else if (t == typeof(DevExpress.Data.Mask.RegExpMaskManager)) mask.MaskType = MaskType.RegEx;
            string m = Get("mask") as string;
            if (m != null) mask.EditMask = m;
        }
    }
}

namespace DevExpress.Data.Mask
{
    /// <summary>Kinds of mask manager (named by MaskSettings.Set("MaskManagerType", ...)).</summary>
    public abstract class MaskManager { }
    public class NumericMaskManager : MaskManager { }
    public class RegExpMaskManager : MaskManager { }
}
