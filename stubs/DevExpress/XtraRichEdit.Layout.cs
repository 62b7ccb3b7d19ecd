// Stands in for DevExpress.XtraRichEdit's layout and printing engine: lays a document out in pages
// (paragraph lines, tables, pictures, headers/footers with PAGE fields) and paints the pages on a
// System.Drawing Graphics (printing, preview) or a PDFsharp XGraphics (PDF export).
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using DevExpress.XtraRichEdit.API.Native;

namespace DevExpress.XtraRichEdit.Internal
{
    internal abstract class LItem { public float X, Y; }
    internal sealed class LText : LItem { public string S; public DocModel.RunFmt F; public float W, H; public string Field; }
    internal sealed class LImage : LItem { public ImgData I; public float W, H; }
    internal sealed class LLine : LItem { public float X2, Y2; public Color C; public float Width; public BorderLineStyle Style; }
    internal sealed class LFill : LItem { public float W, H; public Color C; }

    internal sealed class LPage
    {
        public float W, H; public List<LItem> Items = new List<LItem>(); public int Start = -1, End; public SectionM Section;
        public List<(int start, int len)> Areas = new List<(int, int)>();
        public void Mark(int pos) { if (Start < 0 || pos < Start) Start = pos; if (pos + 1 > End) End = pos + 1; }
    }

    /// <summary>Text measurement in points with the PDF fonts (PDFsharp), so PDF, print and layout agree.</summary>
    internal static class Measure
    {
        static PdfSharp.Drawing.XGraphics g;
        static readonly Dictionary<string, Font> fonts = new Dictionary<string, Font>();
        static readonly Dictionary<string, PdfSharp.Drawing.XFont> xfonts = new Dictionary<string, PdfSharp.Drawing.XFont>();
        static readonly Dictionary<string, float> widths = new Dictionary<string, float>();
        static readonly object gate = new object();
        static PdfSharp.Drawing.XGraphics G { get { if (g == null) { FontResolver.Install(); g = PdfSharp.Drawing.XGraphics.CreateMeasureContext(new PdfSharp.Drawing.XSize(10000, 10000), PdfSharp.Drawing.XGraphicsUnit.Point, PdfSharp.Drawing.XPageDirection.Downwards); } return g; } }
        static float Size(DocModel.RunFmt f) { return Math.Max(f.Super || f.Sub ? f.Size * 0.65f : f.Size, 1f); }
        /// <summary>The System.Drawing font for painting on a Graphics.</summary>
        public static Font Font(DocModel.RunFmt f)
        {
            var style = (f.Bold ? FontStyle.Bold : 0) | (f.Italic ? FontStyle.Italic : 0) | (f.Underline ? FontStyle.Underline : 0) | (f.Strike ? FontStyle.Strikeout : 0);
            float size = Size(f);
            string key = f.Font + "|" + size + "|" + (int)style;
            lock (gate)
            {
                if (!fonts.TryGetValue(key, out var font))
                {
                    // em size in world units that stand for points (the painters scale points to pixels)
                    try { font = new Font(f.Font ?? "Arial", size, style, GraphicsUnit.Pixel); }
                    catch (ArgumentException) { font = new Font(FontFamily.GenericSansSerif, size, style, GraphicsUnit.Pixel); }
                    fonts[key] = font;
                }
                return font;
            }
        }
        /// <summary>The PDFsharp font for a run.</summary>
        public static PdfSharp.Drawing.XFont XFont(DocModel.RunFmt f)
        {
            FontResolver.Install();
            var style = (f.Bold ? PdfSharp.Drawing.XFontStyleEx.Bold : 0) | (f.Italic ? PdfSharp.Drawing.XFontStyleEx.Italic : 0);
            float size = Size(f);
            string key = f.Font + "|" + size + "|" + (int)style;
            lock (gate)
            {
                if (!xfonts.TryGetValue(key, out var xf))
                {
                    try { xf = new PdfSharp.Drawing.XFont(string.IsNullOrEmpty(f.Font) ? "Arial" : f.Font, size, style); }
                    catch (Exception) { xf = new PdfSharp.Drawing.XFont("Arial", size, style); }
                    xfonts[key] = xf;
                }
                return xf;
            }
        }
        public static float Width(string s, DocModel.RunFmt f)
        {
            if (string.IsNullOrEmpty(s)) return 0;
            if (f.Spacing != 0) { var g0 = f.Spacing; f.Spacing = 0; try { return Width(s, f) + s.Length * g0 * 72f / 300f; } finally { f.Spacing = g0; } }
            var xf = XFont(f);
            string key = s + "\u0000" + f.Font + "|" + Size(f) + "|" + f.Bold + f.Italic;
            lock (gate)
            {
                if (widths.TryGetValue(key, out var w)) return w;
                w = (float)G.MeasureString(s, xf, PdfSharp.Drawing.XStringFormats.Default).Width;
                if (widths.Count > 200000) widths.Clear();
                widths[key] = w;
                return w;
            }
        }
        public static float LineHeight(DocModel.RunFmt f) { var xf = XFont(f); return (float)xf.GetHeight(); }
        static Bitmap gdiBitmap; static Graphics gdi; static StringFormat gsf;
        /// <summary>Width in points of a string drawn with System.Drawing.</summary>
        public static float GdiWidth(string s, Font font)
        {
            lock (gate)
            {
                if (gdi == null) { gdiBitmap = new Bitmap(1, 1); gdi = Graphics.FromImage(gdiBitmap); gdi.PageUnit = GraphicsUnit.Pixel; gsf = (StringFormat)StringFormat.GenericTypographic.Clone(); gsf.FormatFlags |= StringFormatFlags.MeasureTrailingSpaces | StringFormatFlags.NoWrap; }
                return gdi.MeasureString(s, font, PointF.Empty, gsf).Width;
            }
        }
        public static float Ascent(DocModel.RunFmt f)
        {
            var xf = XFont(f); var m = xf.Metrics;
            return m != null && m.UnitsPerEm > 0 ? (float)(xf.Size * m.Ascent / m.UnitsPerEm) : (float)xf.Size * 0.9f;
        }
    }

    internal sealed class Layout
    {
        const float D2P = 72f / 300f; // document units to points
        readonly DocModel m;
        public List<LPage> Pages = new List<LPage>();
        LPage page; float y, top, bottom; SectionM sec;

        public Layout(DocModel m) { this.m = m; }

        public static Layout Build(DocModel m)
        {
            var l = new Layout(m);
            l.Run();
            return l;
        }

        void NewPage()
        {
            page = new LPage { W = sec.Width * D2P, H = sec.Height * D2P, Section = sec };
            Pages.Add(page);
            top = sec.MarginTop * D2P; bottom = (sec.Height - sec.MarginBottom) * D2P; y = top;
        }

        void Run()
        {
            sec = m.Sections[0];
            NewPage();
            float left = sec.MarginLeft * D2P, width = (sec.Width - sec.MarginLeft - sec.MarginRight) * D2P;
            FlowBody(m.Main, left, width, true);
            // headers and footers, with page fields resolved
            for (int i = 0; i < Pages.Count; i++)
            {
                var p = Pages[i]; var s = p.Section;
                // In this stub the first-page footer and header are chosen only for the document's
                // first page (index 0), and every other page takes the section's plain Footer and
                // Header. DevExpress applies DifferentFirstPage to the first page of each section
                // and also supports separate odd and even headers and footers.
                var footer = i == 0 && s.DifferentFirstPage && s.FirstFooter != null ? s.FirstFooter : s.Footer;
                var header = i == 0 && s.DifferentFirstPage && s.FirstHeader != null ? s.FirstHeader : s.Header;
                float pl = s.MarginLeft * D2P, pw = (s.Width - s.MarginLeft - s.MarginRight) * D2P;
                if (header != null && !IsEmpty(header)) { var items = Fixed(header, pl, pw, i + 1, Pages.Count, out float h); Shift(items, s.HeaderOffset * D2P); p.Items.AddRange(items); }
                if (footer != null && !IsEmpty(footer)) { var items = Fixed(footer, pl, pw, i + 1, Pages.Count, out float h); Shift(items, p.H - s.FooterOffset * D2P - h); p.Items.AddRange(items); }
                if (p.Start < 0) p.Start = 0;
                p.Areas.Add((p.Start, Math.Max(0, p.End - p.Start)));
            }
        }

        static bool IsEmpty(Body b) { return b.Paras.All(p => p.Chars.Count == 0); }
        static void Shift(List<LItem> items, float dy) { foreach (var it in items) { if (it is LImage im && im.I.Floating) continue; it.Y += dy; if (it is LLine l) l.Y2 += dy; } }

        List<LItem> Fixed(Body b, float left, float width, int pageNo, int pages, out float height)
        {
            var saveP = page; var saveY = y; var saveB = bottom; var saveT = top;
            var fixedPage = new LPage { W = saveP.W, H = saveP.H, Section = saveP.Section };
            page = fixedPage; y = 0; top = 0; bottom = float.MaxValue;
            pageNumber = pageNo; pageCount = pages;
            FlowBody(b, left, width, false);
            height = y;
            page = saveP; y = saveY; bottom = saveB; top = saveT;
            return fixedPage.Items;
        }
        int pageNumber = 1, pageCount = 1;

        void FlowBody(Body b, float left, float width, bool paginate)
        {
            int pos = 0;
            int i = 0;
            while (i < b.Paras.Count)
            {
                var p = b.Paras[i];
                if (paginate) { var ns = m.Sections.FirstOrDefault(x => x.Start == p); if (ns != null) { sec = ns; if (ns.StartType != SectionStartType.Continuous) { NewPage(); if ((ns.StartType == SectionStartType.OddPage && Pages.Count % 2 == 0) || (ns.StartType == SectionStartType.EvenPage && Pages.Count % 2 == 1)) NewPage(); } left = sec.MarginLeft * D2P; width = (sec.Width - sec.MarginLeft - sec.MarginRight) * D2P; } }
                if (p.Cell != null)
                {
                    var t = p.Cell.Row.Table;
                    int j = i; var starts = new Dictionary<Para, int>();
                    while (j < b.Paras.Count && b.Paras[j].Cell != null && b.Paras[j].Cell.Row.Table == t) { starts[b.Paras[j]] = pos; pos += b.Paras[j].Chars.Count + 1; j++; }
                    FlowTable(b, t, starts, left, width, paginate);
                    i = j; continue;
                }
                FlowPara(b, p, pos, left, width, paginate, out _);
                pos += p.Chars.Count + 1; i++;
            }
        }

        sealed class Tok { public string S; public DocModel.RunFmt F; public float W, H, Asc; public ImgData Img; public int Pos; public bool Space, Break, Tab; public string Field; }
        sealed class Line { public List<Tok> T = new List<Tok>(); public float W, H, Asc; }

        List<Tok> Tokens(Body b, Para p, int pos)
        {
            var toks = new List<Tok>();
            DocModel.RunFmt markF = m.Resolve(p.Mark, p);
            string label = m.ListLabel(b, p);
            if (label != null)
            {
                var lf = m.Resolve(p.P.List.Abstract.Levels[Math.Max(0, Math.Min(8, p.P.ListLevel))].CharM, p);
                if (p.P.List.Abstract.NumberingType == NumberingType.Bullet && (lf.Font == "Symbol" || lf.Font == "Wingdings")) { lf.Font = markF.Font; label = label == "\u00B7" || label.Length == 0 ? "\u2022" : label; }
                toks.Add(new Tok { S = label + "  ", F = lf, W = Measure.Width(label + "  ", lf), H = Measure.LineHeight(lf), Asc = Measure.Ascent(lf), Pos = pos });
            }
            int k = 0;
            while (k < p.Chars.Count)
            {
                var ch = p.Chars[k];
                if (ch.Img != null)
                {
                    var im = ch.Img;
                    if (im.Floating && im.Wrap != TextWrappingType.InLineWithText && im.Wrap != TextWrappingType.TopAndBottom && (im.OffsetX != 0 || im.OffsetY != 0))
                        toks.Add(new Tok { Img = im, W = 0, H = 0, Pos = pos + k });
                    else toks.Add(new Tok { Img = im, W = im.Width * D2P, H = im.Height * D2P, Asc = im.Height * D2P, Pos = pos + k, Break = im.Wrap == TextWrappingType.TopAndBottom });
                    k++; continue;
                }
                var f = m.Resolve(ch.F, p);
                if (ch.Field != null)
                {
                    string s = FieldText(ch.Field);
                    toks.Add(new Tok { S = s, F = f, W = Measure.Width(s, f), H = Measure.LineHeight(f), Asc = Measure.Ascent(f), Pos = pos + k, Field = ch.Field });
                    k++; continue;
                }
                if (ch.C == '\n' || ch.C == '\u000E') { toks.Add(new Tok { Break = true, F = f, H = Measure.LineHeight(f), Asc = Measure.Ascent(f), Pos = pos + k }); k++; continue; }
                if (ch.C == '\t') { toks.Add(new Tok { Tab = true, S = "", F = f, W = 0, H = Measure.LineHeight(f), Asc = Measure.Ascent(f), Pos = pos + k, Space = true }); k++; continue; }
                // a word (with its trailing spaces) of one format
                int st = k; bool sp = ch.C == ' ';
                var sb = new System.Text.StringBuilder();
                while (k < p.Chars.Count)
                {
                    var c = p.Chars[k];
                    if (c.Img != null || c.Field != null || c.C == '\n' || c.C == '\u000E' || c.C == '\t' || c.F != ch.F) break;
                    if (c.C == ' ') { sb.Append(' '); k++; while (k < p.Chars.Count && p.Chars[k].C == ' ' && p.Chars[k].F == ch.F) { sb.Append(' '); k++; } break; }
                    sb.Append(c.C); k++;
                }
                if (ch.F.Hidden == true) continue;
                string w = sb.ToString();
                toks.Add(new Tok { S = w, F = f, W = Measure.Width(w, f), H = Measure.LineHeight(f), Asc = Measure.Ascent(f), Pos = pos + st, Space = w.EndsWith(" ") });
            }
            if (toks.Count == 0 || toks.All(t => t.Img != null && t.W == 0)) toks.Add(new Tok { S = "", F = markF, W = 0, H = Measure.LineHeight(markF), Asc = Measure.Ascent(markF), Pos = pos + p.Chars.Count });
            return toks;
        }

        /// <summary>
        /// Only field codes that begin with PAGE, NUMPAGES, DATE or TIME produce text here, and any
        /// other code gives an empty string in this stub, whereas DevExpress computes many other
        /// field types.
        /// </summary>
        string FieldText(string code)
        {
            var c = code.Trim().ToUpperInvariant();
            // Any format switch in the field code is ignored, so PAGE and NUMPAGES always print
            // plain decimal numbers and DATE and TIME always use the current culture's short
            // pattern; DevExpress applies switches such as \* Roman or \@ to the result.
            if (c.StartsWith("PAGE")) return pageNumber.ToString();
            if (c.StartsWith("NUMPAGES")) return pageCount.ToString();
            if (c.StartsWith("DATE")) return DateTime.Today.ToShortDateString();
            if (c.StartsWith("TIME")) return DateTime.Now.ToShortTimeString();
            return "";
        }

        /// <summary>Lays one paragraph out at the current y; returns its natural (unwrapped) width.</summary>
        void FlowPara(Body b, Para p, int pos, float left, float width, bool paginate, out float natural)
        {
            var pf = m.ResolvePara(p);
            float li = (pf.LeftIndent ?? 0) * D2P, ri = (pf.RightIndent ?? 0) * D2P, fi = (pf.FirstLineIndent ?? 0) * D2P;
            if (pf.FirstLineIndentType == ParagraphFirstLineIndent.Hanging) fi = -fi; else if (pf.FirstLineIndentType == ParagraphFirstLineIndent.None || pf.FirstLineIndentType == null) fi = 0;
            // an indent that would leave less than an inch of line (one beyond the page) is not applied
            if (Math.Abs(li) > width - 72f) li = 0;
            if (Math.Abs(ri) > width - 72f - Math.Max(li, 0)) ri = 0;
            if (Math.Abs(fi) > width - 72f - Math.Max(li, 0) - ri) fi = 0;
            if (pf.PageBreakBefore == true && paginate && y > top) NewPage();
            y += (pf.SpacingBefore ?? 0) * D2P;
            var toks = Tokens(b, p, pos);
            natural = li + ri + Math.Max(0, fi) + toks.Sum(t => t.W);
            var lines = new List<Line>();
            var line = new Line(); float avail = width - li - ri - fi;
            foreach (var t in toks)
            {
                float tw = t.W;
                if (t.Tab) { float x = line.W + fi + li; float next = (float)(Math.Floor(x / 36f) + 1) * 36f; t.W = tw = next - x; }
                if (t.Break && t.Img == null) { line.T.Add(t); line.H = Math.Max(line.H, t.H); line.Asc = Math.Max(line.Asc, t.Asc); lines.Add(line); line = new Line(); avail = width - li - ri; continue; }
                if (t.Img != null && t.Break)
                {
                    if (line.T.Count > 0) { lines.Add(line); line = new Line(); avail = width - li - ri; }
                    line.T.Add(t); line.W = tw; line.H = t.H; line.Asc = t.Asc; lines.Add(line); line = new Line(); continue;
                }
                float trimmed = t.Space && t.S != null ? Measure.Width(t.S.TrimEnd(' '), t.F) : tw;
                if (line.T.Count > 0 && line.W + trimmed > avail)
                {
                    lines.Add(line); line = new Line(); avail = width - li - ri;
                }
                if (line.T.Count == 0 && trimmed > avail && t.S != null && t.S.Length > 1 && t.Img == null)
                {
                    // a word longer than the line: split by characters
                    string s = t.S; int st = 0;
                    while (st < s.Length)
                    {
                        int n = 1;
                        while (st + n < s.Length && Measure.Width(s.Substring(st, n + 1), t.F) <= avail) n++;
                        var part = new Tok { S = s.Substring(st, n), F = t.F, H = t.H, Asc = t.Asc, Pos = t.Pos + st };
                        part.W = Measure.Width(part.S, t.F);
                        line.T.Add(part); line.W += part.W; line.H = Math.Max(line.H, t.H); line.Asc = Math.Max(line.Asc, t.Asc);
                        st += n;
                        if (st < s.Length) { lines.Add(line); line = new Line(); avail = width - li - ri; }
                    }
                    continue;
                }
                line.T.Add(t); line.W += tw; line.H = Math.Max(line.H, t.H); line.Asc = Math.Max(line.Asc, t.Asc);
            }
            if (line.T.Count > 0) lines.Add(line);
            bool first = true;
            foreach (var ln in lines)
            {
                float mult = 1f;
                switch (pf.LineSpacingType)
                {
                    case ParagraphLineSpacing.Sesquialteral: mult = 1.5f; break;
                    case ParagraphLineSpacing.Double: mult = 2f; break;
                    case ParagraphLineSpacing.Multiple: mult = pf.LineSpacingMultiplier ?? 1f; break;
                }
                float h = ln.H * mult;
                bool hasImg = ln.T.Any(t => t.Img != null && t.W > 0);
                if (pf.LineSpacingType == ParagraphLineSpacing.Exactly && pf.LineSpacing.HasValue && !hasImg) h = pf.LineSpacing.Value * D2P;
                if (pf.LineSpacingType == ParagraphLineSpacing.AtLeast && pf.LineSpacing.HasValue) h = Math.Max(h, pf.LineSpacing.Value * D2P);
                if (paginate && y + h > bottom && y > top) NewPage();
                float x0 = left + li + (first ? fi : 0);
                float lw = ln.T.Where(t => !t.Break || t.Img != null).Sum(t => t.W);
                var lastText = ln.T.LastOrDefault(t => t.S != null);
                if (lastText != null && lastText.Space) lw -= lastText.W - Measure.Width(lastText.S.TrimEnd(' '), lastText.F);
                float room = width - li - ri - (first ? fi : 0);
                float extra = 0; int gaps = 0;
                var align = pf.Alignment ?? ParagraphAlignment.Left;
                var imgTok = ln.T.Count == 1 && ln.T[0].Img != null ? ln.T[0] : null;
                if (imgTok != null && imgTok.Break) align = imgTok.Img.HAlign == ShapeHorizontalAlignment.Left ? ParagraphAlignment.Left : imgTok.Img.HAlign == ShapeHorizontalAlignment.Right ? ParagraphAlignment.Right : ParagraphAlignment.Center;
                if (align == ParagraphAlignment.Center) x0 += Math.Max(0, (room - lw) / 2);
                else if (align == ParagraphAlignment.Right) x0 += Math.Max(0, room - lw);
                else if ((align == ParagraphAlignment.Justify || align == ParagraphAlignment.Distribute) && ln != lines.Last() && !ln.T.Any(t => t.Break))
                { gaps = ln.T.Take(ln.T.Count - 1).Count(t => t.Space); if (gaps > 0) extra = Math.Max(0, room - lw) / gaps; }
                float x = x0;
                float baseline = y + (h - ln.H) + ln.Asc;
                if (pf.BackColor.HasValue && !pf.BackColor.Value.IsEmpty) page.Items.Add(new LFill { X = left + li, Y = y, W = room, H = h, C = pf.BackColor.Value });
                for (int ti = 0; ti < ln.T.Count; ti++)
                {
                    var t = ln.T[ti];
                    page.Mark(t.Pos);
                    if (t.Img != null)
                    {
                        if (t.W == 0 && t.Img.Floating)
                        {
                            page.Items.Add(new LImage { X = t.Img.OffsetX * D2P, Y = t.Img.OffsetY * D2P, W = t.Img.Width * D2P, H = t.Img.Height * D2P, I = t.Img });
                        }
                        else page.Items.Add(new LImage { X = x, Y = baseline - t.H, W = t.W, H = t.H, I = t.Img });
                        x += t.W; continue;
                    }
                    if (!string.IsNullOrEmpty(t.S))
                    {
                        if (!t.F.Back.IsEmpty && t.F.Back.A > 0) page.Items.Add(new LFill { X = x, Y = baseline - t.Asc, W = t.W, H = t.H, C = t.F.Back });
                        float ty = baseline - Measure.Ascent(t.F);
                        if (t.F.Super) ty -= t.F.Size * 0.3f; else if (t.F.Sub) ty += t.F.Size * 0.15f;
                        page.Items.Add(new LText { X = x, Y = ty, S = t.S, F = t.F, W = t.W, H = t.H, Field = t.Field });
                    }
                    x += t.W + (t.Space && ti < ln.T.Count - 1 ? extra : 0);
                }
                page.Mark(pos + p.Chars.Count);
                y += h; first = false;
            }
            y += (pf.SpacingAfter ?? 0) * D2P;
        }

        float NaturalWidth(Body b, CellM c)
        {
            float w = 0;
            foreach (var p in c.Paras)
            {
                var toks = Tokens(b, p, 0);
                float lw = 0;
                foreach (var t in toks) { if (t.Break && t.Img == null) { w = Math.Max(w, lw); lw = 0; continue; } lw += t.W; }
                var pf = m.ResolvePara(p);
                w = Math.Max(w, lw + ((pf.LeftIndent ?? 0) + (pf.RightIndent ?? 0)) * D2P);
            }
            return w;
        }

        /// <summary>The widths (points) the table's columns get in a line of the given width.</summary>
        internal float[] ColumnWidths(Body b, TableM t, float width)
        {
            int cols = Math.Max(1, t.ColumnCount);
            var colW = new float[cols]; var fixedCol = new bool[cols]; var nat = new float[cols];
            float padL = t.LeftPadding * D2P, padR = t.RightPadding * D2P;
            foreach (var r in t.Rows)
            {
                int ci = 0;
                foreach (var c in r.Cells)
                {
                    if (ci >= cols) break;
                    float pl = (c.LeftPadding ?? t.LeftPadding) * D2P, pr = (c.RightPadding ?? t.RightPadding) * D2P;
                    if (c.ColSpan == 1)
                    {
                        if (c.PreferredWidthType == WidthType.Fixed && c.PreferredWidth > 0) { if (!fixedCol[ci]) colW[ci] = c.PreferredWidth * D2P; else colW[ci] = Math.Max(colW[ci], c.PreferredWidth * D2P); fixedCol[ci] = true; }
                        else if (c.PreferredWidthType == WidthType.FiftiethsOfPercent && c.PreferredWidth > 0 && !fixedCol[ci]) { colW[ci] = Math.Max(colW[ci], width * c.PreferredWidth / 5000f); fixedCol[ci] = true; }
                        nat[ci] = Math.Max(nat[ci], NaturalWidth(b, c) + pl + pr + 1);
                    }
                    ci += c.ColSpan;
                }
            }
            float tableW;
            if (t.PreferredWidthType == WidthType.FiftiethsOfPercent && t.PreferredWidth > 0) tableW = width * t.PreferredWidth / 5000f;
            else if (t.PreferredWidthType == WidthType.Fixed && t.PreferredWidth > 0) tableW = t.PreferredWidth * D2P;
            else tableW = -1;
            float fixedSum = 0; int free = 0;
            for (int i = 0; i < cols; i++) { if (fixedCol[i]) fixedSum += colW[i]; else free++; }
            if (tableW > 0 && fixedSum > tableW && free == 0) tableW = fixedSum;
            if (tableW < 0 || t.AutoFit == AutoFitBehaviorType.AutoFitToContents && t.PreferredWidthType != WidthType.FiftiethsOfPercent)
            {
                // content widths for free columns, limited to the page
                for (int i = 0; i < cols; i++) if (!fixedCol[i]) colW[i] = Math.Max(nat[i], 18f);
                float sum = colW.Sum();
                if (tableW > 0 && sum < tableW && free > 0) { float add = (tableW - sum) / free; for (int i = 0; i < cols; i++) if (!fixedCol[i]) colW[i] += add; }
                sum = colW.Sum();
                if (sum > width) { float freeSum = 0; for (int i = 0; i < cols; i++) if (!fixedCol[i]) freeSum += colW[i]; float over = sum - width; if (freeSum > over + 18 * free) { for (int i = 0; i < cols; i++) if (!fixedCol[i]) colW[i] -= over * colW[i] / freeSum; } else { for (int i = 0; i < cols; i++) colW[i] *= width / sum; } }
            }
            else
            {
                if (free > 0)
                {
                    float rest = Math.Max(tableW - fixedSum, free * 18f);
                    float natFree = 0; for (int i = 0; i < cols; i++) if (!fixedCol[i]) natFree += Math.Max(nat[i], 1);
                    for (int i = 0; i < cols; i++) if (!fixedCol[i]) colW[i] = rest * Math.Max(nat[i], 1) / natFree;
                    // keep proportional but not below an even share for very short content
                    if (t.AutoFit == AutoFitBehaviorType.AutoFitToWindow || t.AutoFit == AutoFitBehaviorType.FixedColumnWidth)
                        for (int i = 0; i < cols; i++) if (!fixedCol[i]) colW[i] = rest / free;
                }
                else if (fixedSum > 0 && t.AutoFit == AutoFitBehaviorType.AutoFitToWindow && t.PreferredWidthType == WidthType.FiftiethsOfPercent)
                    for (int i = 0; i < cols; i++) colW[i] *= tableW / fixedSum;
                float sum = colW.Sum();
                if (sum > width) for (int i = 0; i < cols; i++) colW[i] *= width / sum;
            }
            return colW;
        }

        void FlowTable(Body b, TableM t, Dictionary<Para, int> starts, float left, float width, bool paginate)
        {
            int cols = Math.Max(1, t.ColumnCount);
            var colW = ColumnWidths(b, t, width);
            float totalW = colW.Sum();
            float x0 = left;
            if (t.Alignment == TableRowAlignment.Center) x0 = left + Math.Max(0, (width - totalW) / 2);
            else if (t.Alignment == TableRowAlignment.Right) x0 = left + Math.Max(0, width - totalW);

            for (int ri = 0; ri < t.Rows.Count; ri++)
            {
                var r = t.Rows[ri];
                // lay each cell out on a scratch page to find the row height
                var saveP = page; float saveY = y, saveTop = top, saveBottom = bottom;
                var cellItems = new List<(CellM c, List<LItem> items, float h, float x, float w)>();
                float rowH = 0; int col = 0;
                foreach (var c in r.Cells)
                {
                    float cw = 0; for (int k = col; k < Math.Min(cols, col + c.ColSpan); k++) cw += colW[k];
                    float pl = (c.LeftPadding ?? t.LeftPadding) * D2P, pr = (c.RightPadding ?? t.RightPadding) * D2P, pt = (c.TopPadding ?? t.TopPadding) * D2P, pb = (c.BottomPadding ?? t.BottomPadding) * D2P;
                    var scratch = new LPage { W = saveP.W, H = saveP.H, Section = saveP.Section };
                    page = scratch; y = pt; top = 0; bottom = float.MaxValue;
                    if (c.VMerge != 2)
                        foreach (var p in c.Paras) FlowPara(b, p, starts.TryGetValue(p, out int ps) ? ps : 0, pl, Math.Max(cw - pl - pr, 4f), false, out _);
                    float h = y + pb + 1f;
                    cellItems.Add((c, scratch.Items, h, 0, cw));
                    if (scratch.Start >= 0) { saveP.Mark(scratch.Start); saveP.Mark(Math.Max(scratch.Start, scratch.End - 1)); }
                    rowH = Math.Max(rowH, h);
                    col += c.ColSpan;
                }
                page = saveP; y = saveY; top = saveTop; bottom = saveBottom;
                float rh = r.Height * D2P;
                if (r.HeightType == HeightType.Exact && rh > 0) rowH = rh; else if (rh > rowH) rowH = rh;
                if (paginate && y + rowH > bottom && y > top)
                {
                    NewPage();
                    int pos0 = starts.TryGetValue(r.Cells[0].Paras[0], out int pp) ? pp : 0; page.Mark(pos0);
                }
                else if (paginate) { int pos0 = starts.TryGetValue(r.Cells[0].Paras[0], out int pp) ? pp : 0; page.Mark(pos0); var lc = r.Cells.Last().Paras.Last(); if (starts.TryGetValue(lc, out int pe)) page.Mark(pe + lc.Chars.Count); }
                float x = x0; col = 0;
                for (int k = 0; k < cellItems.Count; k++)
                {
                    var (c, items, h, _, cw) = cellItems[k];
                    var back = !c.BackColor.IsEmpty ? c.BackColor : t.BackColor;
                    if (!back.IsEmpty && back.A > 0 && back.ToArgb() != Color.White.ToArgb()) page.Items.Add(new LFill { X = x, Y = y, W = cw, H = rowH, C = back });
                    float dy = 0;
                    if (c.VAlign == TableCellVerticalAlignment.Center) dy = Math.Max(0, (rowH - h) / 2);
                    else if (c.VAlign == TableCellVerticalAlignment.Bottom) dy = Math.Max(0, rowH - h);
                    foreach (var it in items)
                    {
                        it.X += x; it.Y += y + dy; if (it is LLine l) { l.X2 += x; l.Y2 += y + dy; }
                        if (r.HeightType == HeightType.Exact && it.Y > y + rowH) continue;
                        page.Items.Add(it);
                    }
                    bool firstRow = ri == 0, lastRow = ri == t.Rows.Count - 1;
                    bool firstCol = k == 0, lastCol = k == cellItems.Count - 1;
                    Border(c.EffBorder(0, firstRow, lastRow, firstCol, lastCol), x, y, x, y + rowH);
                    Border(c.EffBorder(2, firstRow, lastRow, firstCol, lastCol), x + cw, y, x + cw, y + rowH);
                    if (c.VMerge != 2) Border(c.EffBorder(1, firstRow, lastRow, firstCol, lastCol), x, y, x + cw, y);
                    bool nextContinues = ri + 1 < t.Rows.Count && k < t.Rows[ri + 1].Cells.Count && t.Rows[ri + 1].Cells[k].VMerge == 2;
                    if (!nextContinues) Border(c.EffBorder(3, firstRow, ri == t.Rows.Count - 1, firstCol, lastCol), x, y + rowH, x + cw, y + rowH);
                    x += cw;
                }
                y += rowH;
            }
        }

        void Border(BorderM b, float x1, float y1, float x2, float y2)
        {
            if (b == null || b.Style == BorderLineStyle.None || b.Style == BorderLineStyle.Nil) return;
            page.Items.Add(new LLine { X = x1, Y = y1, X2 = x2, Y2 = y2, C = b.Color.IsEmpty ? Color.Black : b.Color, Width = Math.Max(0.25f, b.Style == BorderLineStyle.Thick ? Math.Max(b.Width, 1.5f) : b.Width), Style = b.Style });
        }
    }

    /// <summary>Paints laid-out pages.</summary>
    internal static class Painter
    {
        /// <summary>Paints one page on a Graphics whose world unit is the point (PageUnit Pixel with a scale of
        /// dpi/72), with the page's top left at the origin.</summary>
        public static void Paint(LPage p, Graphics g)
        {
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            using (var sf = (StringFormat)StringFormat.GenericTypographic.Clone())
            {
                sf.FormatFlags |= StringFormatFlags.MeasureTrailingSpaces | StringFormatFlags.NoWrap;
                foreach (var it in p.Items.OfType<LFill>()) using (var br = new SolidBrush(it.C)) g.FillRectangle(br, it.X, it.Y, it.W, it.H);
                foreach (var it in p.Items)
                {
                    switch (it)
                    {
                        case LText t:
                            using (var br = new SolidBrush(t.F.Fore))
                            {
                                // the layout measured with the PDF fonts: squeeze or stretch the GDI text to the same width
                                var font = Measure.Font(t.F);
                                string trimmed = t.S.TrimEnd(' ');
                                float gw = trimmed.Length == 0 ? 0 : Measure.GdiWidth(trimmed, font);
                                float lw = Measure.Width(trimmed, t.F);
                                if (gw > 0 && lw > 0 && Math.Abs(gw - lw) > 0.5f)
                                {
                                    var st = g.Save();
                                    g.TranslateTransform(t.X, t.Y); g.ScaleTransform(lw / gw, 1f);
                                    g.DrawString(trimmed, font, br, 0, 0, sf);
                                    g.Restore(st);
                                }
                                else g.DrawString(trimmed, font, br, t.X, t.Y, sf);
                            }
                            break;
                        case LImage im:
                            try { using (var img = im.I.ToImage()) g.DrawImage(img, im.X, im.Y, im.W, im.H); } catch (Exception) { }
                            break;
                        case LLine l:
                            using (var pen = new Pen(l.C, l.Width))
                            {
                                if (l.Style == BorderLineStyle.Dashed) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
                                else if (l.Style == BorderLineStyle.Dotted) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
                                else if (l.Style == BorderLineStyle.DotDash) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot;
                                g.DrawLine(pen, l.X, l.Y, l.X2, l.Y2);
                            }
                            break;
                    }
                }
            }
        }

        /// <summary>Writes the pages as a PDF through PDFsharp.</summary>
        public static void ExportPdf(DocModel m, Stream output)
        {
            FontResolver.Install();
            var layout = Layout.Build(m);
            var pdf = new PdfSharp.Pdf.PdfDocument();
            pdf.Info.Creator = "RichEditDocumentServer";
            var fonts = new Dictionary<string, PdfSharp.Drawing.XFont>();
            foreach (var p in layout.Pages)
            {
                var page = pdf.AddPage();
                page.Width = PdfSharp.Drawing.XUnit.FromPoint(p.W);
                page.Height = PdfSharp.Drawing.XUnit.FromPoint(p.H);
                using (var g = PdfSharp.Drawing.XGraphics.FromPdfPage(page))
                {
                    foreach (var it in p.Items.OfType<LFill>()) g.DrawRectangle(new PdfSharp.Drawing.XSolidBrush(X(it.C)), it.X, it.Y, it.W, it.H);
                    foreach (var it in p.Items)
                    {
                        switch (it)
                        {
                            case LText t:
                                {
                                    float size = t.F.Super || t.F.Sub ? t.F.Size * 0.65f : t.F.Size;
                                    var xf = Measure.XFont(t.F);
                                    float asc = Measure.Ascent(t.F);
                                    var brush = new PdfSharp.Drawing.XSolidBrush(X(t.F.Fore));
                                    g.DrawString(t.S, xf, brush, t.X, t.Y + asc, PdfSharp.Drawing.XStringFormats.BaseLineLeft);
                                    if (t.F.Underline) g.DrawLine(new PdfSharp.Drawing.XPen(X(t.F.Fore), Math.Max(0.5, size / 18)), t.X, t.Y + asc + size * 0.12, t.X + Measure.Width(t.S.TrimEnd(' '), t.F), t.Y + asc + size * 0.12);
                                    if (t.F.Strike) g.DrawLine(new PdfSharp.Drawing.XPen(X(t.F.Fore), Math.Max(0.5, size / 18)), t.X, t.Y + asc - size * 0.3, t.X + Measure.Width(t.S.TrimEnd(' '), t.F), t.Y + asc - size * 0.3);
                                    break;
                                }
                            case LImage im:
                                try
                                {
                                    using (var ms = new MemoryStream(im.I.Png))
                                    {
                                        var xi = PdfSharp.Drawing.XImage.FromStream(ms);
                                        g.DrawImage(xi, im.X, im.Y, im.W, im.H);
                                    }
                                }
                                catch (Exception ex) { Debug.WriteLine(ex.Message); }
                                break;
                            case LLine l:
                                {
                                    var pen = new PdfSharp.Drawing.XPen(X(l.C), l.Width);
                                    if (l.Style == BorderLineStyle.Dashed) pen.DashStyle = PdfSharp.Drawing.XDashStyle.Dash;
                                    else if (l.Style == BorderLineStyle.Dotted) pen.DashStyle = PdfSharp.Drawing.XDashStyle.Dot;
                                    else if (l.Style == BorderLineStyle.DotDash) pen.DashStyle = PdfSharp.Drawing.XDashStyle.DashDot;
                                    g.DrawLine(pen, l.X, l.Y, l.X2, l.Y2);
                                    break;
                                }
                        }
                    }
                }
            }
            if (pdf.PageCount == 0) pdf.AddPage();
            pdf.Save(output, false);
        }

        static PdfSharp.Drawing.XColor X(Color c) { return PdfSharp.Drawing.XColor.FromArgb(c.A, c.R, c.G, c.B); }

        /// <summary>A PrintDocument printing the laid-out pages one by one.</summary>
        public static System.Drawing.Printing.PrintDocument CreatePrintDocument(DocModel m, string name)
        {
            var layout = Layout.Build(m);
            var pd = new System.Drawing.Printing.PrintDocument { DocumentName = name ?? "Document" };
            var s = m.Sections[0];
            pd.DefaultPageSettings.Landscape = s.Landscape;
            pd.DefaultPageSettings.PaperSize = new System.Drawing.Printing.PaperSize(s.PaperKind.ToString(), (int)Math.Round(Math.Min(s.PageWidth, s.PageHeight) / 3f), (int)Math.Round(Math.Max(s.PageWidth, s.PageHeight) / 3f));
            pd.DefaultPageSettings.Margins = new System.Drawing.Printing.Margins(0, 0, 0, 0);
            int index = 0;
            pd.BeginPrint += (o, e) => { index = 0; if (pd.PrinterSettings.PrintRange == System.Drawing.Printing.PrintRange.SomePages) index = Math.Max(0, pd.PrinterSettings.FromPage - 1); };
            pd.PrintPage += (o, e) =>
            {
                if (layout.Pages.Count == 0) { e.HasMorePages = false; return; }
                var state = e.Graphics.Save();
                e.Graphics.PageUnit = GraphicsUnit.Point;
                // printers draw from their printable area; move back to the paper's corner
                float hx = 0, hy = 0;
                try { hx = e.PageSettings.HardMarginX * 72f / 100f; hy = e.PageSettings.HardMarginY * 72f / 100f; } catch (Exception) { }
                e.Graphics.TranslateTransform(-hx, -hy);
                // the page is painted on a bitmap (where text measures as it draws) and the bitmap is printed
                var pg = layout.Pages[index];
                const float dpi = 200f;
                using (var bmp = new Bitmap(Math.Max(1, (int)(pg.W * dpi / 72f)), Math.Max(1, (int)(pg.H * dpi / 72f))))
                {
                    bmp.SetResolution(dpi, dpi);
                    using (var bg = Graphics.FromImage(bmp)) { bg.Clear(Color.White); bg.PageUnit = GraphicsUnit.Pixel; bg.ScaleTransform(dpi / 72f, dpi / 72f); Paint(pg, bg); }
                    e.Graphics.DrawImage(bmp, 0, 0, pg.W, pg.H);
                }
                e.Graphics.Restore(state);
                index++;
                int last = pd.PrinterSettings.PrintRange == System.Drawing.Printing.PrintRange.SomePages ? Math.Min(layout.Pages.Count, pd.PrinterSettings.ToPage) : layout.Pages.Count;
                e.HasMorePages = index < last;
            };
            return pd;
        }
    }

    /// <summary>PDFsharp font resolver over the machine's fonts (fontconfig).</summary>
    internal sealed class FontResolver : PdfSharp.Fonts.IFontResolver
    {
        static bool installed;
        static readonly Dictionary<string, string> files = new Dictionary<string, string>();
        public static void Install()
        {
            if (installed) return;
            installed = true;
            try { if (PdfSharp.Fonts.GlobalFontSettings.FontResolver == null) PdfSharp.Fonts.GlobalFontSettings.FontResolver = new FontResolver(); }
            catch (InvalidOperationException) { }
        }

        static string Match(string family, bool bold, bool italic)
        {
            string pattern = family + (bold ? ":weight=bold" : "") + (italic ? ":slant=italic" : "");
            lock (files)
            {
                if (files.TryGetValue(pattern, out var f)) return f;
                f = null;
                try
                {
                    var psi = new ProcessStartInfo("fc-match", "-f \"%{file}\" \"" + pattern.Replace("\"", "") + ":fontformat=TrueType\"") { RedirectStandardOutput = true, UseShellExecute = false, CreateNoWindow = true };
                    using (var pr = Process.Start(psi)) { f = pr.StandardOutput.ReadToEnd().Trim(); pr.WaitForExit(); }
                }
                catch (Exception) { f = null; }
                if (string.IsNullOrEmpty(f) || !File.Exists(f))
                {
                    foreach (var dir in new[] { "/usr/share/fonts", "/usr/local/share/fonts", Environment.GetFolderPath(Environment.SpecialFolder.Fonts) })
                    {
                        if (string.IsNullOrEmpty(dir) || !Directory.Exists(dir)) continue;
                        f = Directory.GetFiles(dir, "*.ttf", SearchOption.AllDirectories).OrderBy(x => x.Contains("DejaVuSans.ttf") || x.Contains("LiberationSans-Regular") ? 0 : 1).FirstOrDefault();
                        if (f != null) break;
                    }
                }
                files[pattern] = f;
                return f;
            }
        }

        public PdfSharp.Fonts.FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            var file = Match(familyName, bold, italic);
            if (file == null) return null;
            var name = Path.GetFileNameWithoutExtension(file).ToLowerInvariant();
            bool fileBold = name.Contains("bold"), fileItalic = name.Contains("italic") || name.Contains("oblique");
            return new PdfSharp.Fonts.FontResolverInfo(file, bold && !fileBold, italic && !fileItalic);
        }

        public byte[] GetFont(string faceName) { return File.ReadAllBytes(faceName); }
    }
}
