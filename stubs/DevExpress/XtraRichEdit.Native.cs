// Stands in for DevExpress.XtraRichEdit.API.Native (the RichEdit Document API): documents, ranges, paragraphs,
// character/paragraph properties and styles, tables, shapes/pictures, sections, headers/footers, fields, lists.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using DevExpress.Office;

namespace DevExpress.XtraRichEdit.API.Native
{
    /// <summary>
    /// Imitates the RichEdit document API over an internal model. Most wrapper objects here
    /// (paragraphs, tables, rows, cells, shapes, fields, sections, styles) hold a SubDocument or
    /// the model, plus an internal model node. Their properties read and write that node directly,
    /// usually calling Model.Changed after a write. Lengths and offsets are converted between the
    /// document's Unit and the model's 1/300-inch values by dividing or multiplying by U.Factor,
    /// which a SubDocument exposes as Fac. Positions are plain character offsets, where each
    /// paragraph counts its characters plus one for its end mark. Collections build fresh wrappers
    /// on every access, so two wrappers for the same node compare equal through the node they hold.
    /// </summary>
    public enum ParagraphAlignment { Left = 0, Right = 1, Center = 2, Justify = 3, Distribute = 4 }
    public enum ParagraphLineSpacing { Single = 0, Sesquialteral = 1, Double = 2, Multiple = 3, Exactly = 4, AtLeast = 5 }
    public enum ParagraphFirstLineIndent { None = 0, Indented = 1, Hanging = 2 }
    public enum WidthType { None = 0, Auto = 1, FiftiethsOfPercent = 2, Fixed = 3 }
    public enum HeightType { Auto = 0, AtLeast = 1, Exact = 2 }
    public enum TableCellVerticalAlignment { Top = 0, Both = 1, Center = 2, Bottom = 3 }
    public enum BorderLineStyle { Nil = -1, None = 0, Single = 1, Thick = 2, Double = 3, Dotted = 4, Dashed = 5, DotDash = 6, DotDotDash = 7, Triple = 8 }
    public enum TableBorderLineStyle { Nil = -1, None = 0, Single = 1, Thick = 2, Double = 3, Dotted = 4, Dashed = 5, DotDash = 6, DotDotDash = 7, Triple = 8 }
    /// <summary>Cell border styles by number, as the table helpers take them (0 none, 1 single, 5 dashed).</summary>
    public enum CellBorderLineStyle { None = 0, Single = 1, Thick = 2, Double = 3, Dotted = 4, Dashed = 5 }
    public enum TableRowAlignment { Left = 0, Center = 1, Right = 2, Both = 3, Distribute = 4 }
    public enum TableLayoutType { Fixed = 0, Autofit = 1 }
    public enum AutoFitBehaviorType { AutoFitToContents = 0, AutoFitToWindow = 1, FixedColumnWidth = 2 }
    public enum NumberingType { MultiLevel = 0, Simple = 1, Bullet = 2 }
    public enum NumberingFormat { Decimal = 0, UpperRoman = 1, LowerRoman = 2, UpperLetter = 3, LowerLetter = 4, Bullet = 23, None = 255 }
    [Flags] public enum SearchOptions { None = 0, CaseSensitive = 1, WholeWord = 2 }
    public enum UnderlineType { None = 0, Single = 1, Dotted = 2, Dashed = 5, Double = 3, Thick = 4, Wave = 11 }
    public enum StrikeoutType { None = 0, Single = 1, Double = 2 }
    public enum TextWrappingType { Square = 0, Tight = 1, Through = 2, TopAndBottom = 3, BehindText = 4, InFrontOfText = 5, InLineWithText = 6 }
    public enum ShapeHorizontalAlignment { None = 0, Left = 1, Center = 2, Right = 3, Inside = 4, Outside = 5 }
    public enum ShapeVerticalAlignment { None = 0, Top = 1, Center = 2, Bottom = 3, Inside = 4, Outside = 5 }
    public enum ShapeRelativeHorizontalPosition { Page = 0, Character = 1, Column = 2, Margin = 3, LeftMargin = 4, RightMargin = 5, InsideMargin = 6, OutsideMargin = 7 }
    public enum ShapeRelativeVerticalPosition { Page = 0, Line = 1, Paragraph = 2, Margin = 3, TopMargin = 4, BottomMargin = 5, InsideMargin = 6, OutsideMargin = 7 }
    public enum InsertOptions { KeepSourceFormatting = 0, MatchDestinationFormatting = 1, UseDestinationStyles = 2 }
    public enum SectionStartType { Continuous = 0, Column = 1, NextPage = 2, OddPage = 3, EvenPage = 4 }
    public enum HeaderFooterType { First = 0, Odd = 1, Primary = 1, Even = 2 }

    /// <summary>A position in a (sub)document: a character offset.</summary>
    public class DocumentPosition : IComparable<DocumentPosition>
    {
        internal readonly SubDocument Owner; internal readonly int Pos;
        internal DocumentPosition(SubDocument owner, int pos) { Owner = owner; Pos = pos; }
        public int ToInt() { return Pos; }
        public override string ToString() { return Pos.ToString(); }
        public int CompareTo(DocumentPosition other) { return Pos.CompareTo(other?.Pos ?? 0); }
        public static int operator -(DocumentPosition a, DocumentPosition b) { return a.Pos - b.Pos; }
        public static int operator -(DocumentPosition a, int b) { return a.Pos - b; }
        public static int operator +(DocumentPosition a, int b) { return a.Pos + b; }
        public static bool operator <(DocumentPosition a, DocumentPosition b) { return a.Pos < b.Pos; }
        public static bool operator >(DocumentPosition a, DocumentPosition b) { return a.Pos > b.Pos; }
        public static bool operator <=(DocumentPosition a, DocumentPosition b) { return a.Pos <= b.Pos; }
        public static bool operator >=(DocumentPosition a, DocumentPosition b) { return a.Pos >= b.Pos; }
        public override bool Equals(object obj) { return obj is DocumentPosition p && p.Pos == Pos && p.Owner == Owner; }
        public override int GetHashCode() { return Pos; }
    }

    /// <summary>A span of a (sub)document.</summary>
    public class DocumentRange
    {
        internal readonly SubDocument Owner; internal readonly int S, L;
        internal DocumentRange(SubDocument owner, int start, int length) { Owner = owner; S = Math.Max(0, start); L = Math.Max(0, length); }
        public DocumentPosition Start => new DocumentPosition(Owner, S);
        public DocumentPosition End => new DocumentPosition(Owner, S + L);
        public int Length => L;
        public SubDocument BeginUpdateDocument() { Owner.BeginUpdate(); return Owner; }
        public void EndUpdateDocument(SubDocument document) { Owner.EndUpdate(); }
        public bool Contains(DocumentPosition pos) { return pos.Pos >= S && pos.Pos <= S + L; }
        public override string ToString() { return Owner.GetText(this); }
    }

    /// <summary>Unit conversions between the document's current Unit and the model (1/300 inch).</summary>
    internal static class U
    {
        public static float Factor(DocumentUnit u)
        {
            switch (u) { case DocumentUnit.Inch: return 300f; case DocumentUnit.Millimeter: return 300f / 25.4f; case DocumentUnit.Centimeter: return 300f / 2.54f; case DocumentUnit.Point: return 300f / 72f; default: return 1f; }
        }
    }

    // ---------------------------------------------------------------- character and paragraph properties

    public class CharacterPropertiesBase
    {
        internal Func<CharFmt> FirstF; internal Action<Action<CharFmt>> Edit; internal Func<DocModel.RunFmt> Eff;
        internal CharacterPropertiesBase() { }
        internal CharacterPropertiesBase(CharFmt fixedFmt) { FirstF = () => fixedFmt; Edit = a => a(fixedFmt); }
        CharFmt F => FirstF();
        public string FontName { get => F.FontName ?? Eff?.Invoke()?.Font; set => Edit(f => f.FontName = value); }
        public float? FontSize { get => F.FontSize ?? Eff?.Invoke()?.Size; set => Edit(f => f.FontSize = value); }
        public bool? Bold { get => F.Bold ?? Eff?.Invoke()?.Bold; set => Edit(f => f.Bold = value); }
        public bool? Italic { get => F.Italic ?? Eff?.Invoke()?.Italic; set => Edit(f => f.Italic = value); }
        /// <summary>
        /// This stub stores underline only as on or off, so any type other than None, such as
        /// Double, Dashed or Wave, reads back as Single. DevExpress keeps the UnderlineType that
        /// was set.
        /// </summary>
        public UnderlineType? Underline { get { var b = F.Underline ?? Eff?.Invoke()?.Underline; return b == null ? (UnderlineType?)null : b.Value ? UnderlineType.Single : UnderlineType.None; } set => Edit(f => f.Underline = value == null ? (bool?)null : value != UnderlineType.None); }
        /// <summary>
        /// Strikeout is likewise kept as on or off here, so Double reads back as Single, whereas
        /// DevExpress returns the StrikeoutType that was set.
        /// </summary>
        public StrikeoutType? Strikeout { get { var b = F.Strikeout ?? Eff?.Invoke()?.Strike; return b == null ? (StrikeoutType?)null : b.Value ? StrikeoutType.Single : StrikeoutType.None; } set => Edit(f => f.Strikeout = value == null ? (bool?)null : value != StrikeoutType.None); }
        public Color? ForeColor { get => F.ForeColor ?? Eff?.Invoke()?.Fore; set => Edit(f => f.ForeColor = value); }
        public Color? BackColor { get => F.BackColor ?? Eff?.Invoke()?.Back; set => Edit(f => f.BackColor = value); }
        public Color? HighlightColor { get => BackColor; set => BackColor = value; }
        public bool? Superscript { get => F.Superscript; set => Edit(f => f.Superscript = value); }
        public bool? Subscript { get => F.Subscript; set => Edit(f => f.Subscript = value); }
        public bool? Hidden { get => F.Hidden; set => Edit(f => f.Hidden = value); }
        /// <summary>Extra space between characters, in document units (1/300 inch).</summary>
        public float? Spacing { get => F.Spacing ?? Eff?.Invoke()?.Spacing; set => Edit(f => f.Spacing = value); }
        public void Reset() { Edit(f => { f.FontName = null; f.FontSize = null; f.Bold = null; f.Italic = null; f.Underline = null; f.Strikeout = null; f.ForeColor = null; f.BackColor = null; f.Superscript = null; f.Subscript = null; }); }
    }

    public class CharacterProperties : CharacterPropertiesBase
    {
        internal DocModel Model;
        internal CharacterProperties() { }
        internal CharacterProperties(CharFmt f) : base(f) { }
        public CharacterStyle Style
        {
            get { var n = FirstF().Style; var s = Model?.FindStyle(n, false); return s == null ? null : new CharacterStyle(Model, s); }
            set => Edit(f => f.Style = value?.Name);
        }
    }

    public class ParagraphPropertiesBase
    {
        internal Func<ParaFmt> FirstF; internal Action<Action<ParaFmt>> Edit; internal Func<ParaFmt> Eff; internal Func<float> Fac = () => 1f;
        internal ParagraphPropertiesBase() { }
        internal ParagraphPropertiesBase(ParaFmt fixedFmt, Func<float> fac) { FirstF = () => fixedFmt; Edit = a => a(fixedFmt); if (fac != null) Fac = fac; }
        ParaFmt P => FirstF();
        float? ToU(float? v) { return v == null ? (float?)null : v.Value / Fac(); }
        float? FromU(float? v) { return v == null ? (float?)null : v.Value * Fac(); }
        public ParagraphAlignment? Alignment { get => P.Alignment ?? Eff?.Invoke()?.Alignment; set => Edit(p => p.Alignment = value); }
        public float? LeftIndent { get => ToU(P.LeftIndent ?? Eff?.Invoke()?.LeftIndent); set { var v = FromU(value); Edit(p => p.LeftIndent = v); } }
        public float? RightIndent { get => ToU(P.RightIndent ?? Eff?.Invoke()?.RightIndent); set { var v = FromU(value); Edit(p => p.RightIndent = v); } }
        public float? FirstLineIndent { get => ToU(P.FirstLineIndent ?? Eff?.Invoke()?.FirstLineIndent); set { var v = FromU(value); Edit(p => { p.FirstLineIndent = v; if (p.FirstLineIndentType == null && v != 0) p.FirstLineIndentType = ParagraphFirstLineIndent.Indented; }); } }
        public ParagraphFirstLineIndent? FirstLineIndentType { get => P.FirstLineIndentType ?? Eff?.Invoke()?.FirstLineIndentType; set => Edit(p => p.FirstLineIndentType = value); }
        public float? SpacingBefore { get => ToU(P.SpacingBefore ?? Eff?.Invoke()?.SpacingBefore); set { var v = FromU(value); Edit(p => p.SpacingBefore = v); } }
        public float? SpacingAfter { get => ToU(P.SpacingAfter ?? Eff?.Invoke()?.SpacingAfter); set { var v = FromU(value); Edit(p => p.SpacingAfter = v); } }
        public ParagraphLineSpacing? LineSpacingType { get => P.LineSpacingType ?? Eff?.Invoke()?.LineSpacingType; set => Edit(p => p.LineSpacingType = value); }
        public float? LineSpacing { get => ToU(P.LineSpacing ?? Eff?.Invoke()?.LineSpacing); set { var v = FromU(value); Edit(p => p.LineSpacing = v); } }
        public float? LineSpacingMultiplier { get => P.LineSpacingMultiplier ?? Eff?.Invoke()?.LineSpacingMultiplier; set => Edit(p => { p.LineSpacingMultiplier = value; if (p.LineSpacingType == null) p.LineSpacingType = ParagraphLineSpacing.Multiple; }); }
        public Color? BackColor { get => P.BackColor; set => Edit(p => p.BackColor = value); }
        public bool? PageBreakBefore { get => P.PageBreakBefore; set => Edit(p => p.PageBreakBefore = value); }
        public bool? KeepLinesTogether { get => P.KeepLinesTogether; set => Edit(p => p.KeepLinesTogether = value); }
    }

    public class ParagraphProperties : ParagraphPropertiesBase
    {
        internal DocModel Model;
        internal ParagraphProperties() { }
        internal ParagraphProperties(ParaFmt f, Func<float> fac) : base(f, fac) { }
        public ParagraphStyle Style
        {
            get { var s = Model?.FindStyle(FirstF().Style, true); return s == null ? null : new ParagraphStyle(Model, s); }
            set => Edit(p => p.Style = value?.Name);
        }
    }

    // ---------------------------------------------------------------- styles

    public class CharacterStyle : CharacterPropertiesBase
    {
        internal DocModel Model; internal StyleM S;
        internal CharacterStyle(DocModel m, StyleM s) : base(s.C) { Model = m; S = s; }
        public string Name { get => S.Name; set => S.Name = value; }
        public CharacterStyle Parent { get => S.Parent == null ? null : new CharacterStyle(Model, S.Parent); set => S.Parent = value?.S; }
        public bool IsDeleted => !Model.Styles.Contains(S);
        /// <summary>
        /// In this stub the getter always gives null and the setter drops its value. DevExpress
        /// lets a character style be linked to a paragraph style.
        /// </summary>
        public ParagraphStyle LinkedStyle { get => null; set { } }
        public override bool Equals(object obj) { return obj is CharacterStyle c && c.S == S; }
        public override int GetHashCode() { return S.GetHashCode(); }
    }

    public class ParagraphStyle : ParagraphPropertiesBase
    {
        internal DocModel Model; internal StyleM S;
        internal ParagraphStyle(DocModel m, StyleM s) : base(s.P, () => U.Factor(m.Unit)) { Model = m; S = s; }
        public string Name { get => S.Name; set => S.Name = value; }
        public ParagraphStyle Parent { get => S.Parent == null ? null : new ParagraphStyle(Model, S.Parent); set => S.Parent = value?.S; }
        public ParagraphStyle NextStyle { get; set; }
        public bool IsDeleted => !Model.Styles.Contains(S);
        // character formatting of the style
        public string FontName { get => S.C.FontName; set => S.C.FontName = value; }
        public float? FontSize { get => S.C.FontSize; set => S.C.FontSize = value; }
        public bool? Bold { get => S.C.Bold; set => S.C.Bold = value; }
        public bool? Italic { get => S.C.Italic; set => S.C.Italic = value; }
        public Color? ForeColor { get => S.C.ForeColor; set => S.C.ForeColor = value; }
        public override bool Equals(object obj) { return obj is ParagraphStyle c && c.S == S; }
        public override int GetHashCode() { return S.GetHashCode(); }
    }

    public class CharacterStyleCollection : IEnumerable<CharacterStyle>
    {
        readonly DocModel m; internal CharacterStyleCollection(DocModel m) { this.m = m; }
        IEnumerable<StyleM> L => m.Styles.Where(s => !s.IsParagraph);
        public int Count => L.Count();
        public CharacterStyle this[int index] => new CharacterStyle(m, L.ElementAt(index));
        public CharacterStyle this[string name] { get { var s = m.FindStyle(name, false); return s == null ? null : new CharacterStyle(m, s); } }
        public CharacterStyle CreateNew() { return new CharacterStyle(m, new StyleM { IsParagraph = false }); }
        public void Add(CharacterStyle style) { if (!m.Styles.Contains(style.S)) { if (string.IsNullOrEmpty(style.S.Name)) style.S.Name = "Style" + m.Styles.Count; m.Styles.Add(style.S); } }
        public void Delete(CharacterStyle style) { m.Styles.Remove(style.S); }
        public IEnumerator<CharacterStyle> GetEnumerator() { return L.Select(s => new CharacterStyle(m, s)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class ParagraphStyleCollection : IEnumerable<ParagraphStyle>
    {
        readonly DocModel m; internal ParagraphStyleCollection(DocModel m) { this.m = m; }
        IEnumerable<StyleM> L => m.Styles.Where(s => s.IsParagraph);
        public int Count => L.Count();
        public ParagraphStyle this[int index] => new ParagraphStyle(m, L.ElementAt(index));
        public ParagraphStyle this[string name] { get { var s = m.FindStyle(name, true); return s == null ? null : new ParagraphStyle(m, s); } }
        public ParagraphStyle CreateNew() { return new ParagraphStyle(m, new StyleM { IsParagraph = true }); }
        public void Add(ParagraphStyle style) { if (!m.Styles.Contains(style.S)) { if (string.IsNullOrEmpty(style.S.Name)) style.S.Name = "Style" + m.Styles.Count; m.Styles.Add(style.S); } }
        public void Delete(ParagraphStyle style) { m.Styles.Remove(style.S); }
        public IEnumerator<ParagraphStyle> GetEnumerator() { return L.Select(s => new ParagraphStyle(m, s)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- lists

    public class ListLevel
    {
        internal ParaFmt ParagraphPropertiesM = new ParaFmt(); internal CharFmt CharM = new CharFmt(); internal DocModel Model;
        public int Start { get; set; } = 1;
        public NumberingFormat NumberingFormat { get; set; } = NumberingFormat.Decimal;
        public string DisplayFormatString { get; set; }
        public ParagraphProperties ParagraphProperties => new ParagraphProperties(ParagraphPropertiesM, () => Model == null ? 1f : U.Factor(Model.Unit)) { Model = Model };
        public CharacterProperties CharacterProperties => new CharacterProperties(CharM) { Model = Model };
        public char Separator { get; set; } = '\t';
    }

    public class ListLevelCollection : IEnumerable<ListLevel>
    {
        internal readonly List<ListLevel> L = new List<ListLevel>();
        public ListLevel this[int index] => L[index];
        public int Count => L.Count;
        public IEnumerator<ListLevel> GetEnumerator() { return L.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class AbstractNumberingList
    {
        internal AbstractNumberingList(DocModel m)
        {
            for (int i = 0; i < 9; i++) { var l = new ListLevel { Model = m }; l.ParagraphPropertiesM.LeftIndent = 150 * (i + 1); l.ParagraphPropertiesM.FirstLineIndent = 75; l.ParagraphPropertiesM.FirstLineIndentType = ParagraphFirstLineIndent.Hanging; Levels.L.Add(l); }
        }
        public NumberingType NumberingType { get; set; } = NumberingType.Simple;
        public ListLevelCollection Levels { get; } = new ListLevelCollection();
        public int Index { get; internal set; }
    }

    public class NumberingList
    {
        internal AbstractNumberingList Abstract;
        public int AbstractNumberingListIndex => Abstract.Index;
        public int Index { get; internal set; }
        public ListLevelCollection Levels => Abstract.Levels;
    }

    public class AbstractNumberingListCollection : IEnumerable<AbstractNumberingList>
    {
        readonly DocModel m; internal AbstractNumberingListCollection(DocModel m) { this.m = m; }
        public int Count => m.AbstractLists.Count;
        public AbstractNumberingList this[int index] => m.AbstractLists[index];
        public AbstractNumberingList Add() { var a = new AbstractNumberingList(m) { Index = m.AbstractLists.Count }; m.AbstractLists.Add(a); return a; }
        public IEnumerator<AbstractNumberingList> GetEnumerator() { return m.AbstractLists.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class NumberingListCollection : IEnumerable<NumberingList>
    {
        readonly DocModel m; internal NumberingListCollection(DocModel m) { this.m = m; }
        public int Count => m.Lists.Count;
        public NumberingList this[int index] => m.Lists[index];
        public NumberingList Add(int abstractNumberingListIndex) { var n = new NumberingList { Abstract = m.AbstractLists[Math.Min(abstractNumberingListIndex, m.AbstractLists.Count - 1)], Index = m.Lists.Count }; m.Lists.Add(n); return n; }
        public IEnumerator<NumberingList> GetEnumerator() { return m.Lists.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- paragraphs

    public class Paragraph
    {
        internal readonly SubDocument D; internal readonly Para P;
        internal Paragraph(SubDocument d, Para p) { D = d; P = p; }
        public DocumentRange Range => new DocumentRange(D, D.B.ParaStart(P), P.Chars.Count + 1);
        public int Index => D.B.Paras.IndexOf(P);
        public ParagraphAlignment Alignment { get => D.Model.ResolvePara(P).Alignment ?? ParagraphAlignment.Left; set { P.P = P.P.Clone(); P.P.Alignment = value; D.Model.Changed(); } }
        public float LeftIndent { get => (D.Model.ResolvePara(P).LeftIndent ?? 0) / D.Fac; set { P.P = P.P.Clone(); P.P.LeftIndent = value * D.Fac; D.Model.Changed(); } }
        public float RightIndent { get => (D.Model.ResolvePara(P).RightIndent ?? 0) / D.Fac; set { P.P = P.P.Clone(); P.P.RightIndent = value * D.Fac; D.Model.Changed(); } }
        public float FirstLineIndent { get => (D.Model.ResolvePara(P).FirstLineIndent ?? 0) / D.Fac; set { P.P = P.P.Clone(); P.P.FirstLineIndent = value * D.Fac; D.Model.Changed(); } }
        public ParagraphFirstLineIndent FirstLineIndentType { get => D.Model.ResolvePara(P).FirstLineIndentType ?? ParagraphFirstLineIndent.None; set { P.P = P.P.Clone(); P.P.FirstLineIndentType = value; } }
        public float SpacingBefore { get => (D.Model.ResolvePara(P).SpacingBefore ?? 0) / D.Fac; set { P.P = P.P.Clone(); P.P.SpacingBefore = value * D.Fac; } }
        public float SpacingAfter { get => (D.Model.ResolvePara(P).SpacingAfter ?? 0) / D.Fac; set { P.P = P.P.Clone(); P.P.SpacingAfter = value * D.Fac; } }
        public ParagraphLineSpacing LineSpacingType { get => D.Model.ResolvePara(P).LineSpacingType ?? ParagraphLineSpacing.Single; set { P.P = P.P.Clone(); P.P.LineSpacingType = value; } }
        public float LineSpacingMultiplier { get => D.Model.ResolvePara(P).LineSpacingMultiplier ?? 1; set { P.P = P.P.Clone(); P.P.LineSpacingMultiplier = value; } }
        public ParagraphStyle Style { get { var s = D.Model.FindStyle(P.P.Style, true); return s == null ? null : new ParagraphStyle(D.Model, s); } set { P.P = P.P.Clone(); P.P.Style = value?.Name; D.Model.Changed(); } }
        public bool IsInList => P.P.List != null;
        public int ListIndex => P.P.List?.Index ?? -1;
        public int ListLevel { get => P.P.ListLevel; set => P.P.ListLevel = value; }
        public void Reset() { P.P = new ParaFmt(); D.Model.Changed(); }
    }

    public class ParagraphCollection : IEnumerable<Paragraph>
    {
        readonly SubDocument d; internal ParagraphCollection(SubDocument d) { this.d = d; }
        public int Count => d.B.Paras.Count;
        public Paragraph this[int index] => new Paragraph(d, d.B.Paras[index]);
        public Paragraph Append() { d.B.Insert(d.EndPos, "\r\n"); return this[Count - 1]; }
        public Paragraph Insert(DocumentPosition pos) { d.B.Insert(pos.Pos, "\r\n"); d.B.Locate(pos.Pos, out int pi, out _); return this[pi]; }
        public Paragraph Get(DocumentPosition pos) { d.B.Locate(pos.Pos, out int pi, out _); return this[pi]; }
        public IEnumerable<Paragraph> Get(DocumentRange range) { return d.B.ParasIn(range.S, range.L).Select(p => new Paragraph(d, p)).ToList(); }
        public void AddParagraphsToList(DocumentRange range, NumberingList list, int levelIndex)
        {
            foreach (var p in d.B.ParasIn(range.S, range.L)) { p.P = p.P.Clone(); p.P.List = list; p.P.ListLevel = levelIndex; }
            d.Model.Changed();
        }
        public void AddParagraphToList(Paragraph paragraph, NumberingList list, int levelIndex) { paragraph.P.P = paragraph.P.P.Clone(); paragraph.P.P.List = list; paragraph.P.P.ListLevel = levelIndex; }
        public void RemoveNumberingFromParagraph(Paragraph paragraph) { paragraph.P.P = paragraph.P.P.Clone(); paragraph.P.P.List = null; }
        public IEnumerator<Paragraph> GetEnumerator() { return d.B.Paras.Select(p => new Paragraph(d, p)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- tables

    public class TableBorder
    {
        internal readonly BorderM B; readonly Action changed; readonly Func<float> fac;
        internal TableBorder(BorderM b, Action changed, Func<float> fac) { B = b; this.changed = changed; this.fac = fac; }
        public TableBorderLineStyle LineStyle { get => (TableBorderLineStyle)B.Style; set { B.Style = (BorderLineStyle)value; changed?.Invoke(); } }
        public Color LineColor { get => B.Color; set { B.Color = value; changed?.Invoke(); } }
        /// <summary>Line width in the document's units.</summary>
        public float LineThickness { get => B.Width * 300f / 72f / fac(); set { B.Width = value * fac() * 72f / 300f; changed?.Invoke(); } }
    }

    public class TableBorders
    {
        readonly TableM t; readonly SubDocument d;
        internal TableBorders(TableM t, SubDocument d) { this.t = t; this.d = d; }
        TableBorder B(int i) { return new TableBorder(t.Borders[i], d.Model.Changed, () => d.Fac); }
        public TableBorder Left => B(0); public TableBorder Top => B(1); public TableBorder Right => B(2); public TableBorder Bottom => B(3);
        public TableBorder InsideHorizontalBorder => B(4); public TableBorder InsideVerticalBorder => B(5);
    }

    public class TableCellBorders
    {
        readonly CellM c; readonly SubDocument d;
        internal TableCellBorders(CellM c, SubDocument d) { this.c = c; this.d = d; }
        TableBorder B(int i) { return new TableBorder(c.Border(i), d.Model.Changed, () => d.Fac); }
        public TableBorder Left => B(0); public TableBorder Top => B(1); public TableBorder Right => B(2); public TableBorder Bottom => B(3);
    }

    public class TableCell
    {
        internal readonly SubDocument D; internal readonly CellM C;
        internal TableCell(SubDocument d, CellM c) { D = d; C = c; }
        public DocumentRange Range { get { int s = D.B.ParaStart(C.Paras[0]); int e = D.B.ParaStart(C.Paras.Last()) + C.Paras.Last().Chars.Count + 1; return new DocumentRange(D, s, e - s); } }
        public DocumentRange ContentRange { get { var r = Range; return new DocumentRange(D, r.S, Math.Max(0, r.L - 1)); } }
        public TableRow Row => new TableRow(D, C.Row);
        public Table Table => new Table(D, C.Row.Table);
        public int Index => C.Row.Cells.IndexOf(C);
        public TableCell Next { get { int i = Index + 1; return i < C.Row.Cells.Count ? new TableCell(D, C.Row.Cells[i]) : null; } }
        public TableCell Previous { get { int i = Index - 1; return i >= 0 ? new TableCell(D, C.Row.Cells[i]) : null; } }
        public float PreferredWidth { get => C.PreferredWidthType == WidthType.FiftiethsOfPercent ? C.PreferredWidth : C.PreferredWidth / D.Fac; set { C.PreferredWidth = C.PreferredWidthType == WidthType.FiftiethsOfPercent ? value : value * D.Fac; D.Model.Changed(); } }
        public WidthType PreferredWidthType { get => C.PreferredWidthType; set { if (value == WidthType.FiftiethsOfPercent && C.PreferredWidthType != value) C.PreferredWidth = C.PreferredWidth / D.Fac; C.PreferredWidthType = value; D.Model.Changed(); } }
        public float Height { get => C.Row.Height / D.Fac; set { C.Row.Height = value * D.Fac; C.Height = C.Row.Height; if (C.Row.HeightType == HeightType.Auto) C.Row.HeightType = HeightType.AtLeast; D.Model.Changed(); } }
        public HeightType HeightType { get => C.Row.HeightType; set { C.Row.HeightType = value; D.Model.Changed(); } }
        public TableCellVerticalAlignment VerticalAlignment { get => C.VAlign; set { C.VAlign = value; D.Model.Changed(); } }
        public Color BackgroundColor { get => C.BackColor; set { C.BackColor = value; D.Model.Changed(); } }
        public TableCellBorders Borders => new TableCellBorders(C, D);
        public float LeftPadding { get => (C.LeftPadding ?? C.Row.Table.LeftPadding) / D.Fac; set => C.LeftPadding = value * D.Fac; }
        public float RightPadding { get => (C.RightPadding ?? C.Row.Table.RightPadding) / D.Fac; set => C.RightPadding = value * D.Fac; }
        public float TopPadding { get => (C.TopPadding ?? C.Row.Table.TopPadding) / D.Fac; set => C.TopPadding = value * D.Fac; }
        public float BottomPadding { get => (C.BottomPadding ?? C.Row.Table.BottomPadding) / D.Fac; set => C.BottomPadding = value * D.Fac; }
        public int ColumnSpan => C.ColSpan;
        public bool WordWrap { get; set; } = true;
        public void Delete() { D.B.DeleteCell(C); }
        /// <summary>
        /// This stub ignores the rows argument and only inserts columns minus one cells into this
        /// cell's row. DevExpress splits the cell into the given number of rows and columns.
        /// </summary>
        public void Split(int rows, int columns) { for (int i = 1; i < columns; i++) D.B.InsertCell(C.Row, Index, true); }
        public override bool Equals(object obj) { return obj is TableCell t && t.C == C; }
        public override int GetHashCode() { return C.GetHashCode(); }
    }

    public class TableCellCollection : IEnumerable<TableCell>
    {
        readonly SubDocument d; readonly RowM r; internal TableCellCollection(SubDocument d, RowM r) { this.d = d; this.r = r; }
        public int Count => r.Cells.Count;
        public TableCell this[int index] => new TableCell(d, r.Cells[index]);
        public TableCell First => this[0];
        public TableCell Last => this[Count - 1];
        /// <summary>Adds a column to the right of the table's last one (a cell at the end of every row); gives this row's new cell.</summary>
        public TableCell Append() { CellM mine = null; foreach (var row in r.Table.Rows.ToList()) { var c = d.B.AppendCell(row); if (row == r) mine = c; } return new TableCell(d, mine); }
        public TableCell InsertAfter(int index) { d.B.InsertCell(r, index, true); return this[index + 1]; }
        public TableCell InsertBefore(int index) { d.B.InsertCell(r, index, false); return this[index]; }
        public IEnumerator<TableCell> GetEnumerator() { return r.Cells.Select(c => new TableCell(d, c)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class TableRow
    {
        internal readonly SubDocument D; internal readonly RowM R;
        internal TableRow(SubDocument d, RowM r) { D = d; R = r; }
        public TableCellCollection Cells => new TableCellCollection(D, R);
        public TableCell this[int column] => Cells[column];
        public TableCell FirstCell => Cells[0];
        public TableCell LastCell => Cells[Cells.Count - 1];
        public int Index => R.Table.Rows.IndexOf(R);
        public bool IsFirst => Index == 0;
        public bool IsLast => Index == R.Table.Rows.Count - 1;
        public Table Table => new Table(D, R.Table);
        public TableRow Next { get { int i = Index + 1; return i < R.Table.Rows.Count ? new TableRow(D, R.Table.Rows[i]) : null; } }
        public TableRow Previous { get { int i = Index - 1; return i >= 0 ? new TableRow(D, R.Table.Rows[i]) : null; } }
        public float Height { get => R.Height / D.Fac; set { R.Height = value * D.Fac; if (R.HeightType == HeightType.Auto) R.HeightType = HeightType.AtLeast; D.Model.Changed(); } }
        public HeightType HeightType { get => R.HeightType; set { R.HeightType = value; D.Model.Changed(); } }
        public bool RepeatAsHeaderRow { get => R.Header; set => R.Header = value; }
        public DocumentRange Range { get { var a = new TableCell(D, R.Cells[0]).Range; var b = new TableCell(D, R.Cells.Last()).Range; return new DocumentRange(D, a.S, b.S + b.L - a.S); } }
        public void Delete() { D.B.DeleteRow(R); }
        public override bool Equals(object obj) { return obj is TableRow t && t.R == R; }
        public override int GetHashCode() { return R.GetHashCode(); }
    }

    public class TableRowCollection : IEnumerable<TableRow>
    {
        readonly SubDocument d; readonly TableM t; internal TableRowCollection(SubDocument d, TableM t) { this.d = d; this.t = t; }
        public int Count => t.Rows.Count;
        public TableRow this[int index] => new TableRow(d, t.Rows[index]);
        public TableRow First => this[0];
        public TableRow Last => this[Count - 1];
        public TableRow InsertAfter(int index) { return new TableRow(d, d.B.InsertRow(t, index, true)); }
        public TableRow InsertBefore(int index) { return new TableRow(d, d.B.InsertRow(t, index, false)); }
        public TableRow Append() { return InsertAfter(t.Rows.Count - 1); }
        public IEnumerator<TableRow> GetEnumerator() { return t.Rows.Select(r => new TableRow(d, r)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public delegate void TableCellProcessorDelegate(TableCell cell, int rowIndex, int cellIndex);

    public class Table
    {
        internal readonly SubDocument D; internal readonly TableM T;
        internal Table(SubDocument d, TableM t) { D = d; T = t; }
        public TableRowCollection Rows => new TableRowCollection(D, T);
        public TableRow FirstRow => Rows[0];
        public TableRow LastRow => Rows[Rows.Count - 1];
        public TableCell this[int row, int column] => new TableCell(D, T.Rows[row].Cells[column]);
        public TableCell Cell(int row, int column) { return this[row, column]; }
        public DocumentRange Range { get { var a = new TableCell(D, T.Rows[0].Cells[0]).Range; var lc = T.Rows.Last().Cells.Last(); var b = new TableCell(D, lc).Range; return new DocumentRange(D, a.S, b.S + b.L - a.S); } }
        public TableBorders Borders => new TableBorders(T, D);
        public TableRowAlignment TableAlignment { get => T.Alignment; set { T.Alignment = value; D.Model.Changed(); } }
        public float PreferredWidth { get => T.PreferredWidthType == WidthType.FiftiethsOfPercent ? T.PreferredWidth : T.PreferredWidth / D.Fac; set { T.PreferredWidth = T.PreferredWidthType == WidthType.FiftiethsOfPercent ? value : value * D.Fac; D.Model.Changed(); } }
        public WidthType PreferredWidthType { get => T.PreferredWidthType; set { T.PreferredWidthType = value; D.Model.Changed(); } }
        public void SetPreferredWidth(float value, WidthType type) { T.PreferredWidthType = type; T.PreferredWidth = type == WidthType.FiftiethsOfPercent ? value : value * D.Fac; D.Model.Changed(); }
        public Color TableBackgroundColor { get => T.BackColor; set { T.BackColor = value; D.Model.Changed(); } }
        public TableLayoutType TableLayout { get => T.AutoFit == AutoFitBehaviorType.FixedColumnWidth ? TableLayoutType.Fixed : TableLayoutType.Autofit; set => T.AutoFit = value == TableLayoutType.Fixed ? AutoFitBehaviorType.FixedColumnWidth : AutoFitBehaviorType.AutoFitToContents; }
        public float LeftPadding { get => T.LeftPadding / D.Fac; set => T.LeftPadding = value * D.Fac; }
        public float RightPadding { get => T.RightPadding / D.Fac; set => T.RightPadding = value * D.Fac; }
        public float TopPadding { get => T.TopPadding / D.Fac; set => T.TopPadding = value * D.Fac; }
        public float BottomPadding { get => T.BottomPadding / D.Fac; set => T.BottomPadding = value * D.Fac; }
        public int Index => D.B.Tables().IndexOf(T);
        public void BeginUpdate() { D.Model.BeginUpdate(); }
        public void EndUpdate() { D.Model.EndUpdate(); }
        public void MergeCells(TableCell mergeFrom, TableCell mergeTo) { D.B.Merge(mergeFrom.C, mergeTo.C); }
        public void ForEachCell(TableCellProcessorDelegate cellProcessor) { for (int r = 0; r < T.Rows.Count; r++) for (int c = 0; c < T.Rows[r].Cells.Count; c++) cellProcessor(new TableCell(D, T.Rows[r].Cells[c]), r, c); }
        public void ForEachRow(Action<TableRow, int> rowProcessor) { for (int r = 0; r < T.Rows.Count; r++) rowProcessor(new TableRow(D, T.Rows[r]), r); }
        /// <summary>
        /// Does nothing in this stub. DevExpress checks the table's structure here and corrects it
        /// where needed.
        /// </summary>
        public void Validate() { }
        public override bool Equals(object obj) { return obj is Table t && t.T == T; }
        public override int GetHashCode() { return T.GetHashCode(); }
    }

    public class TableCollection : IEnumerable<Table>
    {
        readonly SubDocument d; internal TableCollection(SubDocument d) { this.d = d; }
        public int Count => d.B.Tables().Count;
        public Table this[int index] => new Table(d, d.B.Tables()[index]);
        public Table First => Count > 0 ? this[0] : null;
        public Table Last => Count > 0 ? this[Count - 1] : null;
        public Table Create(DocumentPosition pos, int rowCount, int columnCount) { return Create(pos, rowCount, columnCount, AutoFitBehaviorType.AutoFitToContents, 0); }
        public Table Create(DocumentPosition pos, int rowCount, int columnCount, AutoFitBehaviorType autoFitBehavior) { return Create(pos, rowCount, columnCount, autoFitBehavior, 0); }
        public Table Create(DocumentPosition pos, int rowCount, int columnCount, AutoFitBehaviorType autoFitBehavior, int fixedColumnWidths)
        {
            var t = d.B.CreateTable(pos.Pos, rowCount, columnCount);
            t.AutoFit = autoFitBehavior;
            if (autoFitBehavior == AutoFitBehaviorType.AutoFitToWindow) { t.PreferredWidthType = WidthType.FiftiethsOfPercent; t.PreferredWidth = 5000; }
            if (autoFitBehavior == AutoFitBehaviorType.FixedColumnWidth && fixedColumnWidths > 0)
                foreach (var r in t.Rows) foreach (var c in r.Cells) { c.PreferredWidthType = WidthType.Fixed; c.PreferredWidth = fixedColumnWidths * d.Fac; }
            return new Table(d, t);
        }
        public void Remove(Table table) { d.B.DeleteTable(table.T); }
        public IEnumerable<Table> Get(DocumentRange range) { var r = new List<Table>(); foreach (var t in d.B.Tables()) { var tr = new Table(d, t).Range; if (tr.S < range.S + range.L && tr.S + tr.L > range.S) r.Add(new Table(d, t)); } return r; }
        public IEnumerator<Table> GetEnumerator() { return d.B.Tables().Select(t => new Table(d, t)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- pictures and shapes

    public class DocumentImageSource
    {
        internal Image Img;
        public static DocumentImageSource FromFile(string fileName) { using (var fs = File.OpenRead(fileName.Replace('\\', Path.DirectorySeparatorChar))) { var ms = new MemoryStream(); fs.CopyTo(ms); ms.Position = 0; return new DocumentImageSource { Img = Image.FromStream(ms) }; } }
        public static DocumentImageSource FromImage(Image image) { return new DocumentImageSource { Img = image }; }
        public static DocumentImageSource FromStream(Stream stream) { return new DocumentImageSource { Img = Image.FromStream(stream) }; }
        public static implicit operator DocumentImageSource(Image image) { return FromImage(image); }
    }

    public class OfficeImage
    {
        readonly ImgData d; internal OfficeImage(ImgData d) { this.d = d; }
        public Size SizeInPixels { get { using (var i = d.ToImage()) return i.Size; } }
        public SizeF Size => new SizeF(d.Width, d.Height);
        public float HorizontalResolution { get { using (var i = d.ToImage()) return i.HorizontalResolution; } }
        public float VerticalResolution { get { using (var i = d.ToImage()) return i.VerticalResolution; } }
        public Image NativeImage => d.ToImage();
    }

    public class PictureFormat
    {
        readonly ImgData d; internal PictureFormat(ImgData d) { this.d = d; }
        public OfficeImage Picture => new OfficeImage(d);
    }

    public class Shape
    {
        internal readonly SubDocument D; internal readonly Ch C; internal ImgData I => C.Img;
        internal Shape(SubDocument d, Ch c) { D = d; C = c; }
        public PictureFormat PictureFormat => new PictureFormat(I);
        public SizeF Size { get => new SizeF(I.Width / D.Fac, I.Height / D.Fac); set { var w = value.Width * D.Fac; var h = value.Height * D.Fac; I.Width = w; I.Height = h; D.Model.Changed(); } }
        public float Width { get => I.Width / D.Fac; set { float w = value * D.Fac; if (LockAspectRatio && I.Width > 0) I.Height = I.Height * w / I.Width; I.Width = w; D.Model.Changed(); } }
        public float Height { get => I.Height / D.Fac; set { float h = value * D.Fac; if (LockAspectRatio && I.Height > 0) I.Width = I.Width * h / I.Height; I.Height = h; D.Model.Changed(); } }
        public float OffsetX { get => I.OffsetX / D.Fac; set { I.OffsetX = value * D.Fac; I.Floating = true; } }
        public float OffsetY { get => I.OffsetY / D.Fac; set { I.OffsetY = value * D.Fac; I.Floating = true; } }
        public PointF Offset { get => new PointF(OffsetX, OffsetY); set { OffsetX = value.X; OffsetY = value.Y; } }
        /// <summary>
        /// Of these properties, only LockAspectRatio is read by this stub, by the Width and Height
        /// setters. It and the auto-properties below live only in this wrapper object, not in the
        /// image data, so a new Shape from the collection starts again from the defaults.
        /// DevExpress keeps these settings with the shape itself.
        /// </summary>
        public bool LockAspectRatio { get; set; }
        public TextWrappingType TextWrapping { get => I.Wrap; set { I.Wrap = value; } }
        public ShapeHorizontalAlignment HorizontalAlignment { get => I.HAlign; set { I.HAlign = value; D.Model.Changed(); } }
        public ShapeVerticalAlignment VerticalAlignment { get; set; }
        public ShapeRelativeHorizontalPosition RelativeHorizontalPosition { get; set; }
        public ShapeRelativeVerticalPosition RelativeVerticalPosition { get; set; }
        public string Name { get => I.Name; set => I.Name = value; }
        public float RotationAngle { get; set; }
        public int ZOrder { get; set; }
        public DocumentRange Range { get { int p = D.PosOf(C); return new DocumentRange(D, p, 1); } }
        public void Delete() { int p = D.PosOf(C); if (p >= 0) D.B.Delete(p, 1); }
    }

    public class ShapeCollection : IEnumerable<Shape>
    {
        readonly SubDocument d; internal ShapeCollection(SubDocument d) { this.d = d; }
        IEnumerable<Ch> L => d.B.Paras.SelectMany(p => p.Chars).Where(c => c.Img != null);
        public int Count => L.Count();
        public Shape this[int index] => new Shape(d, L.ElementAt(index));
        public Shape InsertPicture(DocumentPosition pos, DocumentImageSource imageSource) { return Insert(pos.Pos, imageSource.Img); }
        public Shape InsertPicture(DocumentPosition pos, Image image) { return Insert(pos.Pos, image); }
        internal Shape Insert(int pos, Image img)
        {
            // a shape floats in front of the text; where it has no offsets it stays where it was inserted
            var ch = new Ch('\uFFFC', null) { Img = ImgData.FromImage(img) };
            ch.Img.Floating = true; ch.Img.Wrap = TextWrappingType.InFrontOfText;
            d.B.InsertSpecial(pos, ch);
            return new Shape(d, ch);
        }
        public IEnumerator<Shape> GetEnumerator() { return L.Select(c => new Shape(d, c)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class DocumentImage : Shape
    {
        internal DocumentImage(SubDocument d, Ch c) : base(d, c) { }
        public OfficeImage Image => new OfficeImage(I);
        public SizeF OriginalSize => PictureFormat.Picture.Size;
        /// <summary>
        /// Here the scale factors are only stored on the wrapper and never change the picture's
        /// size. In DevExpress, setting ScaleX or ScaleY resizes the picture.
        /// </summary>
        public float ScaleX { get; set; } = 1; public float ScaleY { get; set; } = 1;
    }

    public class DocumentImageCollection : IEnumerable<DocumentImage>
    {
        readonly SubDocument d; internal DocumentImageCollection(SubDocument d) { this.d = d; }
        IEnumerable<Ch> L => d.B.Paras.SelectMany(p => p.Chars).Where(c => c.Img != null);
        public int Count => L.Count();
        public DocumentImage this[int index] => new DocumentImage(d, L.ElementAt(index));
        public DocumentImage Insert(DocumentPosition pos, DocumentImageSource imageSource) { var ch = new Ch('\uFFFC', null) { Img = ImgData.FromImage(imageSource.Img) }; d.B.InsertSpecial(pos.Pos, ch); return new DocumentImage(d, ch); }
        public DocumentImage Insert(DocumentPosition pos, Image image) { return Insert(pos, DocumentImageSource.FromImage(image)); }
        public DocumentImage Append(DocumentImageSource imageSource) { return Insert(d.Range.End, imageSource); }
        public DocumentImage Append(Image image) { return Append(DocumentImageSource.FromImage(image)); }
        public IEnumerator<DocumentImage> GetEnumerator() { return L.Select(c => new DocumentImage(d, c)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- fields and hyperlinks

    public class Field
    {
        internal readonly SubDocument D; internal readonly Ch C;
        internal Field(SubDocument d, Ch c) { D = d; C = c; }
        public DocumentRange Range { get { int p = D.PosOf(C); return new DocumentRange(D, p, 1); } }
        /// <summary>
        /// Here the code range, the result range and the whole field are the same one-character
        /// range holding the stored code. In DevExpress they are separate spans inside the field.
        /// </summary>
        public DocumentRange CodeRange => Range;
        public DocumentRange ResultRange => Range;
        /// <summary>
        /// In this stub Update only marks the model changed and computes no result, unlike
        /// DevExpress, where Update recalculates the field's result.
        /// </summary>
        public void Update() { D.Model.Changed(); }
    }

    public class FieldCollection : IEnumerable<Field>
    {
        readonly SubDocument d; internal FieldCollection(SubDocument d) { this.d = d; }
        IEnumerable<Ch> L => d.B.Paras.SelectMany(p => p.Chars).Where(c => c.Field != null);
        public int Count => L.Count();
        public Field this[int index] => new Field(d, L.ElementAt(index));
        /// <summary>Inserts a field (PAGE, NUMPAGES, DATE ...) whose result is computed when the document is laid out.</summary>
        public Field Create(DocumentPosition pos, string code)
        {
            var ch = new Ch('#', null) { Field = (code ?? "").Trim() };
            d.B.InsertSpecial(pos.Pos, ch);
            return new Field(d, ch);
        }
        public Field Create(DocumentRange range) { var code = d.GetText(range); d.B.Delete(range.S, range.L); return Create(new DocumentPosition(d, range.S), code); }
        public void Update() { d.Model.Changed(); }
        public IEnumerator<Field> GetEnumerator() { return L.Select(c => new Field(d, c)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class Hyperlink
    {
        internal readonly SubDocument D; internal readonly HyperlinkData H;
        internal Hyperlink(SubDocument d, HyperlinkData h) { D = d; H = h; }
        public string NavigateUri { get => H.NavigateUri; set => H.NavigateUri = value; }
        public string ToolTip { get => H.ToolTip; set => H.ToolTip = value; }
        public string Anchor { get => H.Anchor; set => H.Anchor = value; }
        public DocumentRange Range { get { int s = -1, n = 0, pos = 0; foreach (var p in D.B.Paras) { foreach (var c in p.Chars) { if (c.Link == H) { if (s < 0) s = pos; n++; } pos++; } pos++; } return new DocumentRange(D, Math.Max(s, 0), n); } }
    }

    public class HyperlinkCollection : IEnumerable<Hyperlink>
    {
        readonly SubDocument d; internal HyperlinkCollection(SubDocument d) { this.d = d; }
        IEnumerable<HyperlinkData> L => d.B.Paras.SelectMany(p => p.Chars).Where(c => c.Link != null).Select(c => c.Link).Distinct();
        public int Count => L.Count();
        public Hyperlink this[int index] => new Hyperlink(d, L.ElementAt(index));
        public Hyperlink Create(DocumentRange range)
        {
            var h = new HyperlinkData();
            foreach (var (p, i) in d.B.Walk(range.S, range.L)) if (i < p.Chars.Count) p.Chars[i].Link = h;
            var hs = d.Model.FindStyle("Hyperlink", false);
            if (hs != null) d.ApplyChars(range, f => { if (f.Style == null) f.Style = "Hyperlink"; });
            return new Hyperlink(d, h);
        }
        public Hyperlink Create(DocumentPosition start, int length) { return Create(new DocumentRange(d, start.Pos, length)); }
        public void Remove(Hyperlink link) { foreach (var p in d.B.Paras) foreach (var c in p.Chars) if (c.Link == link.H) c.Link = null; }
        public IEnumerator<Hyperlink> GetEnumerator() { return L.Select(h => new Hyperlink(d, h)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- sub-documents

    /// <summary>A body of text: the main document, a header or a footer.</summary>
    public class SubDocument
    {
        internal DocModel Model; internal Func<Body> BodyF;
        internal Body B => BodyF();
        internal SubDocument() { }
        internal SubDocument(DocModel m, Body b) { Model = m; BodyF = () => b; }
        internal float Fac => U.Factor(Model.Unit);
        internal int EndPos { get { var b = B; return b.Length - 1; } }
        internal int PosOf(Ch ch) { int pos = 0; foreach (var p in B.Paras) { int i = p.Chars.IndexOf(ch); if (i >= 0) return pos + i; pos += p.Chars.Count + 1; } return -1; }

        public DocumentRange Range => new DocumentRange(this, 0, B.Length - 1);
        public ParagraphCollection Paragraphs => new ParagraphCollection(this);
        public TableCollection Tables => new TableCollection(this);
        public ShapeCollection Shapes => new ShapeCollection(this);
        public DocumentImageCollection Images => new DocumentImageCollection(this);
        public FieldCollection Fields => new FieldCollection(this);
        public HyperlinkCollection Hyperlinks => new HyperlinkCollection(this);
        public DocumentUnit Unit { get => Model.Unit; set => Model.Unit = value; }
        public bool IsMain => this is Document;

        public void BeginUpdate() { Model.BeginUpdate(); }
        public void EndUpdate() { Model.EndUpdate(); }

        public DocumentPosition CreatePosition(int start) { return new DocumentPosition(this, Math.Max(0, Math.Min(start, B.Length - 1))); }
        public DocumentRange CreateRange(int start, int length) { return new DocumentRange(this, start, length); }
        public DocumentRange CreateRange(DocumentPosition start, int length) { return new DocumentRange(this, start.Pos, length); }
        public DocumentRange CreateRange(DocumentPosition start, DocumentPosition end) { return new DocumentRange(this, start.Pos, end.Pos - start.Pos); }

        public DocumentRange InsertText(DocumentPosition pos, string text) { int p = Clamp(pos.Pos); int n = B.Insert(p, text ?? ""); return new DocumentRange(this, p, n); }
        public DocumentRange InsertSingleLineText(DocumentPosition pos, string text) { return InsertText(pos, (text ?? "").Replace("\r\n", " ").Replace('\r', ' ').Replace('\n', ' ')); }
        public DocumentRange AppendText(string text) { return InsertText(new DocumentPosition(this, EndPos), text); }
        public DocumentRange AppendSingleLineText(string text) { return InsertSingleLineText(new DocumentPosition(this, EndPos), text); }
        public Paragraph InsertParagraph(DocumentPosition pos) { return Paragraphs.Insert(pos); }
        public Paragraph AppendParagraph() { return Paragraphs.Append(); }
        public DocumentImage InsertImage(DocumentPosition pos, DocumentImageSource image) { return Images.Insert(pos, image); }
        public DocumentImage InsertImage(DocumentPosition pos, Image image) { return Images.Insert(pos, image); }
        public DocumentImage AppendImage(DocumentImageSource image) { return Images.Append(image); }
        public DocumentImage AppendImage(Image image) { return Images.Append(image); }
        int Clamp(int p) { return Math.Max(0, Math.Min(p, EndPos)); }

        public void Delete(DocumentRange range) { B.Delete(range.S, range.L); }
        public DocumentRange Replace(DocumentRange range, string text) { B.Delete(range.S, range.L); return InsertText(new DocumentPosition(this, range.S), text); }
        public string GetText(DocumentRange range) { return B.GetText(range.S, range.L); }
        public string Text => B.GetText(0, B.Length - 1);

        public DocumentRange[] FindAll(string text, SearchOptions options) { return FindAll(text, options, Range); }
        public DocumentRange[] FindAll(string text, SearchOptions options, DocumentRange range)
        {
            var result = new List<DocumentRange>();
            if (string.IsNullOrEmpty(text)) return result.ToArray();
            string all = B.GetText(0, B.Length).Replace("\r\n", "\r");
            var cmp = (options & SearchOptions.CaseSensitive) != 0 ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
            int from = range.S, end = range.S + range.L;
            while (from < all.Length)
            {
                int i = all.IndexOf(text, from, cmp);
                if (i < 0 || i + text.Length > end) break;
                bool ok = true;
                if ((options & SearchOptions.WholeWord) != 0)
                {
                    if (i > 0 && char.IsLetterOrDigit(all[i - 1]) && char.IsLetterOrDigit(text[0])) ok = false;
                    int e = i + text.Length;
                    if (e < all.Length && char.IsLetterOrDigit(all[e]) && char.IsLetterOrDigit(text[text.Length - 1])) ok = false;
                }
                if (ok) result.Add(new DocumentRange(this, i, text.Length));
                from = i + 1;
            }
            return result.ToArray();
        }
        public int ReplaceAll(string find, string replaceWith, SearchOptions options)
        {
            var found = FindAll(find, options);
            for (int i = found.Length - 1; i >= 0; i--) Replace(found[i], replaceWith);
            return found.Length;
        }

        internal void ApplyChars(DocumentRange r, Action<CharFmt> a)
        {
            var cache = new Dictionary<CharFmt, CharFmt>();
            Func<CharFmt, CharFmt> map = f => { if (!cache.TryGetValue(f, out var n)) { n = f.Clone(); a(n); cache[f] = n; } return n; };
            foreach (var (p, i) in B.Walk(r.S, Math.Max(r.L, 0)))
            {
                if (i < p.Chars.Count) p.Chars[i].F = map(p.Chars[i].F); else p.Mark = map(p.Mark);
            }
            // an empty range formats the character before it (the typing position)
            Model.Changed();
        }

        public CharacterProperties BeginUpdateCharacters(DocumentRange range)
        {
            var cp = new CharacterProperties { Model = Model };
            cp.FirstF = () => { B.Locate(range.S, out int pi, out int off); var p = B.Paras[pi]; return off < p.Chars.Count ? p.Chars[off].F : p.Mark; };
            cp.Eff = () => { B.Locate(range.S, out int pi, out int off); var p = B.Paras[pi]; return Model.Resolve(off < p.Chars.Count ? p.Chars[off].F : p.Mark, p); };
            cp.Edit = a => ApplyChars(range, a);
            return cp;
        }
        public CharacterProperties BeginUpdateCharacters(DocumentPosition start, int length) { return BeginUpdateCharacters(CreateRange(start, length)); }
        public void EndUpdateCharacters(CharacterProperties properties) { Model.Changed(); }

        public ParagraphProperties BeginUpdateParagraphs(DocumentRange range)
        {
            var pp = new ParagraphProperties { Model = Model, Fac = () => Fac };
            pp.FirstF = () => { B.Locate(range.S, out int pi, out _); return B.Paras[pi].P; };
            pp.Eff = () => { B.Locate(range.S, out int pi, out _); return Model.ResolvePara(B.Paras[pi]); };
            pp.Edit = a =>
            {
                var cache = new Dictionary<ParaFmt, ParaFmt>();
                foreach (var p in B.ParasIn(range.S, range.L)) { if (!cache.TryGetValue(p.P, out var n)) { n = p.P.Clone(); a(n); cache[p.P] = n; } p.P = n; }
                Model.Changed();
            };
            return pp;
        }
        public void EndUpdateParagraphs(ParagraphProperties properties) { Model.Changed(); }

        public DocumentRange InsertDocumentContent(DocumentPosition pos, DocumentRange sourceRange) { return InsertDocumentContent(pos, sourceRange, InsertOptions.KeepSourceFormatting); }
        /// <summary>
        /// The options argument is never read in this stub, so every option inserts the same copied
        /// content and merges its styles. In DevExpress, options decides whether the source
        /// formatting or the destination formatting and styles apply.
        /// </summary>
        public DocumentRange InsertDocumentContent(DocumentPosition pos, DocumentRange sourceRange, InsertOptions options)
        {
            var src = sourceRange.Owner;
            var content = Serialization.CopyRange(src, sourceRange.S, sourceRange.L);
            int before = B.Length; int p = Clamp(pos.Pos);
            B.InsertBody(p, content.Main);
            Model.MergeStyles(content);
            return new DocumentRange(this, p, B.Length - before);
        }
        public DocumentRange InsertDocumentContent(DocumentPosition pos, string fileName, DocumentFormat format)
        {
            var content = Serialization.Load(fileName, format);
            int before = B.Length; int p = Clamp(pos.Pos);
            B.InsertBody(p, content.Main);
            Model.MergeStyles(content);
            return new DocumentRange(this, p, B.Length - before);
        }
        public DocumentRange InsertDocumentContent(DocumentPosition pos, Stream stream, DocumentFormat format)
        {
            var content = Serialization.Load(stream, format);
            int before = B.Length; int p = Clamp(pos.Pos);
            B.InsertBody(p, content.Main);
            Model.MergeStyles(content);
            return new DocumentRange(this, p, B.Length - before);
        }
        public DocumentRange AppendDocumentContent(DocumentRange sourceRange) { return InsertDocumentContent(new DocumentPosition(this, B.Length - 1), sourceRange); }
        public DocumentRange AppendDocumentContent(DocumentRange sourceRange, InsertOptions options) { return InsertDocumentContent(new DocumentPosition(this, B.Length - 1), sourceRange, options); }
        public DocumentRange AppendDocumentContent(string fileName, DocumentFormat format) { return InsertDocumentContent(new DocumentPosition(this, B.Length - 1), fileName, format); }
        public DocumentRange AppendDocumentContent(Stream stream, DocumentFormat format) { return InsertDocumentContent(new DocumentPosition(this, B.Length - 1), stream, format); }

        public string GetRtfText(DocumentRange range) { return Serialization.ToRtf(Serialization.CopyRange(this, range.S, range.L)); }
        /// <summary>
        /// The urlProvider argument is ignored in this stub. DevExpress uses it to decide where
        /// images and other external content in the produced HTML point.
        /// </summary>
        public string GetHtmlText(DocumentRange range, object urlProvider) { return Serialization.ToHtml(Serialization.CopyRange(this, range.S, range.L)); }
    }

    // ---------------------------------------------------------------- sections

    public class SectionMargins
    {
        readonly SectionM s; readonly Document d; internal SectionMargins(SectionM s, Document d) { this.s = s; this.d = d; }
        public float Left { get => s.MarginLeft / d.Fac; set { s.MarginLeft = value * d.Fac; d.Model.Changed(); } }
        public float Right { get => s.MarginRight / d.Fac; set { s.MarginRight = value * d.Fac; d.Model.Changed(); } }
        public float Top { get => s.MarginTop / d.Fac; set { s.MarginTop = value * d.Fac; d.Model.Changed(); } }
        public float Bottom { get => s.MarginBottom / d.Fac; set { s.MarginBottom = value * d.Fac; d.Model.Changed(); } }
        public float HeaderOffset { get => s.HeaderOffset / d.Fac; set => s.HeaderOffset = value * d.Fac; }
        public float FooterOffset { get => s.FooterOffset / d.Fac; set => s.FooterOffset = value * d.Fac; }
    }

    public class SectionPage
    {
        readonly SectionM s; readonly Document d; internal SectionPage(SectionM s, Document d) { this.s = s; this.d = d; }
        public bool Landscape { get => s.Landscape; set { s.Landscape = value; d.Model.Changed(); } }
        public float Width { get => s.Width / d.Fac; set { s.PageWidth = value * d.Fac; s.Landscape = s.PageWidth > s.PageHeight; d.Model.Changed(); } }
        public float Height { get => s.Height / d.Fac; set { s.PageHeight = value * d.Fac; s.Landscape = s.PageWidth > s.PageHeight; d.Model.Changed(); } }
        public DevExpress.Drawing.Printing.DXPaperKind PaperKind
        {
            get => s.PaperKind;
            set
            {
                s.PaperKind = value;
                var sz = DevExpress.Drawing.Printing.DXPaperSizes.SizeInHundredths(value);
                s.PageWidth = sz.Width * 3f; s.PageHeight = sz.Height * 3f; d.Model.Changed();
            }
        }
    }

    public class Section
    {
        internal readonly Document D; internal readonly SectionM S;
        internal Section(Document d, SectionM s) { D = d; S = s; }
        public SectionMargins Margins => new SectionMargins(S, D);
        public SectionPage Page => new SectionPage(S, D);
        public bool DifferentFirstPage { get => S.DifferentFirstPage; set => S.DifferentFirstPage = value; }
        public SectionStartType StartType { get => S.StartType; set { S.StartType = value; D.Model.Changed(); } }
        public int Index => D.Model.Sections.IndexOf(S);
        public SubDocument BeginUpdateFooter() { return BeginUpdateFooter(HeaderFooterType.Primary); }
        public SubDocument BeginUpdateFooter(HeaderFooterType type)
        {
            if (type == HeaderFooterType.First) { if (S.FirstFooter == null) S.FirstFooter = new Body(D.Model); return new SubDocument(D.Model, S.FirstFooter); }
            if (S.Footer == null) S.Footer = new Body(D.Model);
            S.FooterLinked = false; D.Model.BeginUpdate();
            return new SubDocument(D.Model, S.Footer);
        }
        public void EndUpdateFooter(SubDocument document) { D.Model.EndUpdate(); D.Model.Changed(); }
        public SubDocument BeginUpdateHeader() { return BeginUpdateHeader(HeaderFooterType.Primary); }
        public SubDocument BeginUpdateHeader(HeaderFooterType type)
        {
            if (type == HeaderFooterType.First) { if (S.FirstHeader == null) S.FirstHeader = new Body(D.Model); return new SubDocument(D.Model, S.FirstHeader); }
            if (S.Header == null) S.Header = new Body(D.Model);
            S.HeaderLinked = false; D.Model.BeginUpdate();
            return new SubDocument(D.Model, S.Header);
        }
        public void EndUpdateHeader(SubDocument document) { D.Model.EndUpdate(); D.Model.Changed(); }
        /// <summary>
        /// Both methods ignore the type argument and report only whether the primary footer or
        /// header exists. First-page parts are kept separately, so
        /// HasFooter(HeaderFooterType.First) can be false even when a first-page footer exists, or
        /// the reverse. DevExpress checks the requested type.
        /// </summary>
        public bool HasFooter(HeaderFooterType type) { return S.Footer != null; }
        public bool HasHeader(HeaderFooterType type) { return S.Header != null; }
        public void LinkFooterToPrevious() { int i = Index; if (i > 0) { S.Footer = D.Model.Sections[i - 1].Footer; S.FooterLinked = true; } }
        public void LinkHeaderToPrevious() { int i = Index; if (i > 0) { S.Header = D.Model.Sections[i - 1].Header; S.HeaderLinked = true; } }
        public void UnlinkFooterFromPrevious() { if (S.FooterLinked) { S.Footer = null; S.FooterLinked = false; } }
        public void UnlinkHeaderFromPrevious() { if (S.HeaderLinked) { S.Header = null; S.HeaderLinked = false; } }
    }

    public class SectionCollection : IEnumerable<Section>
    {
        readonly Document d; internal SectionCollection(Document d) { this.d = d; }
        public int Count => d.Model.Sections.Count;
        public Section this[int index] => new Section(d, d.Model.Sections[index]);
        public Section First => this[0];
        public Section Last => this[Count - 1];
        public IEnumerator<Section> GetEnumerator() { return d.Model.Sections.Select(s => new Section(d, s)).ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    // ---------------------------------------------------------------- document

    /// <summary>The main document of a RichEditDocumentServer or RichEditControl.</summary>
    public class Document : SubDocument
    {
        internal Action<string, DocumentFormat> SaveHook; internal Func<string> FileNameF;
        internal Func<DocumentRange> SelGet; internal Action<int, int> SelSet; DocumentRange sel;
        internal Document(DocModel m) { Model = m; BodyF = () => Model.Main; }
        /// <summary>The selected range (in a RichEditControl, the user's selection in the box).</summary>
        public DocumentRange Selection
        {
            get { var r = SelGet?.Invoke() ?? sel ?? new DocumentRange(this, 0, 0); int max = EndPos + 1; return new DocumentRange(this, Math.Min(r.S, max), Math.Max(0, Math.Min(r.L, max - Math.Min(r.S, max)))); }
            set { if (value == null) return; if (SelSet != null) SelSet(value.S, value.L); else sel = value; }
        }
        public DocumentPosition CaretPosition { get { var s = Selection; return new DocumentPosition(this, s.S + s.L); } set { Selection = new DocumentRange(this, value.Pos, 0); } }
        public void SelectAll() { Selection = Range; }
        public SectionCollection Sections => new SectionCollection(this);
        public CharacterStyleCollection CharacterStyles => new CharacterStyleCollection(Model);
        public ParagraphStyleCollection ParagraphStyles => new ParagraphStyleCollection(Model);
        public NumberingListCollection NumberingLists => new NumberingListCollection(Model);
        public AbstractNumberingListCollection AbstractNumberingLists => new AbstractNumberingListCollection(Model);
        public CharacterProperties DefaultCharacterProperties
        {
            get { var f = new CharFmt { FontName = Model.DefaultFont, FontSize = Model.DefaultSize }; var cp = new CharacterProperties(f) { Model = Model }; cp.Edit = a => { a(f); Model.DefaultFont = f.FontName ?? Model.DefaultFont; Model.DefaultSize = f.FontSize ?? Model.DefaultSize; Model.Changed(); }; return cp; }
        }
        public new string Text { get => base.Text; set { Model.Main.Clear(); if (!string.IsNullOrEmpty(value)) AppendText(value); } }
        public string RtfText { get => Serialization.ToRtf(Model); set { Model.Assign(Serialization.FromRtf(value)); } }
        public string HtmlText { get => Serialization.ToHtml(Model); set { Model.Assign(Serialization.FromPlain(value)); } }
        public byte[] OpenXmlBytes { get { var ms = new MemoryStream(); Serialization.Save(Model, ms, DocumentFormat.OpenXml); return ms.ToArray(); } set { Model.Assign(Serialization.Load(new MemoryStream(value), DocumentFormat.OpenXml)); } }
        /// <summary>Starts a new section (on a new page) at the end of the document.</summary>
        public Section AppendSection()
        {
            var last = Model.Sections.Last(); var s = last.CopySetup();
            B.Insert(EndPos, "\r\n");
            s.Start = B.Paras.Last(); s.Footer = last.Footer; s.Header = last.Header; s.FooterLinked = s.HeaderLinked = true;
            Model.Sections.Add(s); Model.Changed();
            return new Section(this, s);
        }
        public Section GetSectionAt(DocumentPosition pos) { B.Locate(pos.Pos, out int pi, out _); SectionM cur = Model.Sections[0]; for (int i = 0; i <= pi; i++) foreach (var s in Model.Sections) if (s.Start == B.Paras[i]) cur = s; return new Section(this, cur); }
        public Section GetSection(DocumentPosition pos) { return GetSectionAt(pos); }
        public void SaveDocument(string fileName, DocumentFormat format) { if (SaveHook != null) SaveHook(fileName, format); else Serialization.Save(Model, fileName, format); }
        public void SaveDocument(Stream stream, DocumentFormat format) { Serialization.Save(Model, stream, format); }
        /// <summary>
        /// Always returns true here, since any failure inside Serialization.Load surfaces as
        /// whatever it throws. In DevExpress the result tells whether loading succeeded.
        /// </summary>
        public bool LoadDocument(string fileName, DocumentFormat format) { Model.Assign(Serialization.Load(fileName, format)); return true; }
        public bool LoadDocument(string fileName) { return LoadDocument(fileName, Serialization.FormatOf(fileName)); }
        /// <summary>
        /// Like the file overload, this one always returns true in this stub.
        /// </summary>
        public bool LoadDocument(Stream stream, DocumentFormat format) { Model.Assign(Serialization.Load(stream, format)); return true; }
        public void CreateNewDocument() { Model.Reset(); }
        /// <summary>
        /// Protect and Unprotect do nothing in this stub, so the document is never protected.
        /// DevExpress turns document protection on and off with the given password.
        /// </summary>
        public void Protect(string password) { }
        public void Unprotect() { }
        public bool IsEmpty => Model.Main.Paras.Count == 1 && Model.Main.Paras[0].Chars.Count == 0;
        /// <summary>
        /// Does nothing in this stub. In a DevExpress RichEditControl it makes the given
        /// sub-document, such as a header, the one being edited.
        /// </summary>
        public void ChangeActiveDocument(SubDocument document) { }
    }
}
