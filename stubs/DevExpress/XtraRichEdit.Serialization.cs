// Stands in for DevExpress.XtraRichEdit's import/export: .docx through DocumentFormat.OpenXml, RTF, HTML,
// plain text and PDF (PDFsharp) for the document model.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using DocumentFormat.OpenXml.Packaging;
using DevExpress.XtraRichEdit.Internal;

namespace DevExpress.XtraRichEdit.API.Native
{
    internal static class Serialization
    {
        static readonly CultureInfo IC = CultureInfo.InvariantCulture;
        const string W = "http://schemas.openxmlformats.org/wordprocessingml/2006/main";
        const string R = "http://schemas.openxmlformats.org/officeDocument/2006/relationships";
        static readonly XNamespace w = W, r = R;
        static readonly XNamespace wp = "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing";
        static readonly XNamespace a = "http://schemas.openxmlformats.org/drawingml/2006/main";
        static readonly XNamespace pic = "http://schemas.openxmlformats.org/drawingml/2006/picture";

        public static string LocalPath(string f) { return f?.Replace('\\', Path.DirectorySeparatorChar); }

        public static DocumentFormat FormatOf(string fileName)
        {
            switch (Path.GetExtension(fileName ?? "").ToLowerInvariant())
            {
                case ".docx": case ".docm": case ".dotx": return DocumentFormat.OpenXml;
                case ".rtf": return DocumentFormat.Rtf;
                case ".txt": return DocumentFormat.PlainText;
                case ".htm": case ".html": return DocumentFormat.Html;
                case ".doc": return DocumentFormat.Doc;
                default: return DocumentFormat.Undefined;
            }
        }

        // ------------------------------------------------------------ entry points
        public static void Save(DocModel m, string fileName, DocumentFormat format)
        {
            fileName = LocalPath(fileName);
            if (format == DocumentFormat.Undefined) format = FormatOf(fileName);
            using (var fs = new FileStream(fileName, FileMode.Create, FileAccess.ReadWrite)) Save(m, fs, format);
        }

        public static void Save(DocModel m, Stream s, DocumentFormat format)
        {
            // Doc, OpenDocument and the other formats without their own case are written as DOCX
            // here, and Mht as plain HTML, while DevExpress writes each of these in its own
            // format, such as binary Word 97-2003 for Doc.
            switch (format)
            {
                case DocumentFormat.Rtf: { var b = Encoding.ASCII.GetBytes(ToRtf(m)); s.Write(b, 0, b.Length); break; }
                case DocumentFormat.PlainText: { var b = Encoding.UTF8.GetBytes(m.Main.GetText(0, m.Main.Length - 1)); s.Write(b, 0, b.Length); break; }
                case DocumentFormat.Html: case DocumentFormat.Mht: { var b = Encoding.UTF8.GetBytes(ToHtml(m)); s.Write(b, 0, b.Length); break; }
                default: WriteDocx(m, s); break;
            }
        }

        public static DocModel Load(string fileName, DocumentFormat format)
        {
            fileName = LocalPath(fileName);
            if (format == DocumentFormat.Undefined) format = FormatOf(fileName);
            using (var fs = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                var ms = new MemoryStream(); fs.CopyTo(ms); ms.Position = 0;
                return Load(ms, format);
            }
        }

        public static DocModel Load(Stream s, DocumentFormat format)
        {
            if (!s.CanSeek) { var ms = new MemoryStream(); s.CopyTo(ms); ms.Position = 0; s = ms; }
            long start = s.Position;
            var head = new byte[5]; int n = s.Read(head, 0, 5); s.Position = start;
            if (n >= 2 && head[0] == 'P' && head[1] == 'K') return ReadDocx(s);
            // Any content that is neither a ZIP package nor RTF is read here as UTF-8 text,
            // including binary Word 97-2003 (.doc) files, which DevExpress imports with their
            // formatting.
            string text = new StreamReader(s, Encoding.UTF8, true).ReadToEnd();
            if (text.StartsWith("{\\rtf")) return FromRtf(text);
            // HTML is reduced to plain text here: line-ending tags become line breaks and every
            // other tag is deleted, so formatting, tables and images are lost and entities such as
            // &amp; stay as written, unlike the DevExpress HTML importer.
            if (format == DocumentFormat.Html) return FromPlain(System.Text.RegularExpressions.Regex.Replace(System.Text.RegularExpressions.Regex.Replace(text, "<(br|/p|/tr|/h\\d)[^>]*>", "\n", System.Text.RegularExpressions.RegexOptions.IgnoreCase), "<[^>]+>", ""));
            return FromPlain(text);
        }

        public static DocModel FromPlain(string text)
        {
            var m = new DocModel();
            if (!string.IsNullOrEmpty(text)) m.Main.Insert(0, text);
            return m;
        }

        /// <summary>A new model holding a copy of a range of a (sub)document, with its tables and the source's styles.</summary>
        public static DocModel CopyRange(SubDocument src, int start, int len)
        {
            var m = new DocModel();
            m.Styles = src.Model.Styles.ToList(); m.AbstractLists = src.Model.AbstractLists.ToList(); m.Lists = src.Model.Lists.ToList();
            m.DefaultFont = src.Model.DefaultFont; m.DefaultSize = src.Model.DefaultSize;
            var b = src.B;
            var inRange = new Body(null);
            inRange.Paras.Clear();
            int pos = 0;
            foreach (var p in b.Paras)
            {
                int plen = p.Chars.Count + 1;
                if (pos + plen > start && pos < start + len)
                {
                    var np = new Para { P = p.P, Mark = p.Mark, Cell = p.Cell };
                    for (int i = 0; i < p.Chars.Count; i++) if (pos + i >= start && pos + i < start + len) np.Chars.Add(p.Chars[i]);
                    inRange.Paras.Add(np);
                }
                pos += plen;
            }
            // copies of the tables the range touches
            var body = new Body(m); body.Paras.Clear();
            var tables = new Dictionary<TableM, TableM>(); var rows = new Dictionary<RowM, RowM>(); var cmap = new Dictionary<CellM, CellM>();
            foreach (var p in inRange.Paras)
            {
                var np = new Para { P = p.P.Clone(), Mark = p.Mark };
                np.Chars.AddRange(p.Chars.Select(c => c.Copy()));
                if (p.Cell != null)
                {
                    var c = p.Cell; var rr = c.Row; var t = rr.Table;
                    if (!tables.TryGetValue(t, out var nt)) { nt = new TableM { PreferredWidth = t.PreferredWidth, PreferredWidthType = t.PreferredWidthType, Alignment = t.Alignment, BackColor = t.BackColor, AutoFit = t.AutoFit, Borders = t.Borders.Select(x => x.Clone()).ToArray(), LeftPadding = t.LeftPadding, RightPadding = t.RightPadding, TopPadding = t.TopPadding, BottomPadding = t.BottomPadding }; tables[t] = nt; }
                    if (!rows.TryGetValue(rr, out var nr)) { nr = new RowM { Table = nt, Height = rr.Height, HeightType = rr.HeightType, Header = rr.Header }; nt.Rows.Add(nr); rows[rr] = nr; }
                    if (!cmap.TryGetValue(c, out var nc)) { nc = new CellM { Row = nr, PreferredWidth = c.PreferredWidth, PreferredWidthType = c.PreferredWidthType, Height = c.Height, HeightType = c.HeightType, VAlign = c.VAlign, BackColor = c.BackColor, Borders = c.Borders?.Select(x => x.Clone()).ToArray(), ColSpan = c.ColSpan, VMerge = c.VMerge, LeftPadding = c.LeftPadding, RightPadding = c.RightPadding, TopPadding = c.TopPadding, BottomPadding = c.BottomPadding }; nr.Cells.Add(nc); cmap[c] = nc; }
                    np.Cell = nc; nc.Paras.Add(np);
                }
                body.Paras.Add(np);
            }
            if (body.Paras.Count == 0 || body.Paras.Last().Cell != null) body.Paras.Add(new Para());
            m.Main = body;
            var s0 = src.Model.Sections[0]; var d0 = m.Sections[0];
            d0.PageWidth = s0.PageWidth; d0.PageHeight = s0.PageHeight; d0.Landscape = s0.Landscape; d0.PaperKind = s0.PaperKind;
            d0.MarginLeft = s0.MarginLeft; d0.MarginRight = s0.MarginRight; d0.MarginTop = s0.MarginTop; d0.MarginBottom = s0.MarginBottom;
            return m;
        }

        // ------------------------------------------------------------ DOCX writing
        static string Tw(float doc) { return ((int)Math.Round(doc * 4.8f)).ToString(IC); }
        static string Hex(Color c) { return (c.ToArgb() & 0xFFFFFF).ToString("X6"); }

        sealed class DocxCtx { public MainDocumentPart Main; public OpenXmlPart Part; public int PicId; public DocModel M; public Func<SectionM, XElement> SectPr; public Body Body; }

        static XElement SectPr(SectionM sec, string footerId, string headerId, string firstFooterId = null, string firstHeaderId = null)
        {
            var sectPr = new XElement(w + "sectPr");
            if (headerId != null) sectPr.Add(new XElement(w + "headerReference", new XAttribute(w + "type", "default"), new XAttribute(r + "id", headerId)));
            if (firstHeaderId != null) sectPr.Add(new XElement(w + "headerReference", new XAttribute(w + "type", "first"), new XAttribute(r + "id", firstHeaderId)));
            if (footerId != null) sectPr.Add(new XElement(w + "footerReference", new XAttribute(w + "type", "default"), new XAttribute(r + "id", footerId)));
            if (firstFooterId != null) sectPr.Add(new XElement(w + "footerReference", new XAttribute(w + "type", "first"), new XAttribute(r + "id", firstFooterId)));
            var pgSz = new XElement(w + "pgSz", new XAttribute(w + "w", Tw(sec.Width)), new XAttribute(w + "h", Tw(sec.Height)));
            if (sec.Landscape) pgSz.Add(new XAttribute(w + "orient", "landscape"));
            sectPr.Add(pgSz);
            sectPr.Add(new XElement(w + "pgMar", new XAttribute(w + "top", Tw(sec.MarginTop)), new XAttribute(w + "right", Tw(sec.MarginRight)), new XAttribute(w + "bottom", Tw(sec.MarginBottom)), new XAttribute(w + "left", Tw(sec.MarginLeft)), new XAttribute(w + "header", Tw(sec.HeaderOffset)), new XAttribute(w + "footer", Tw(sec.FooterOffset)), new XAttribute(w + "gutter", "0")));
            if (sec.StartType != SectionStartType.NextPage) sectPr.Add(new XElement(w + "type", new XAttribute(w + "val", SectTypes[(int)sec.StartType])));
            if (sec.LineNumbering > 0) sectPr.Add(new XElement(w + "lnNumType", new XAttribute(w + "countBy", Math.Max(1, sec.LineNumberingStep)), new XAttribute(w + "restart", sec.LineNumbering == 1 ? "continuous" : sec.LineNumbering == 2 ? "newPage" : "newSection")));
            if (sec.Columns > 1) sectPr.Add(new XElement(w + "cols", new XAttribute(w + "num", sec.Columns), new XAttribute(w + "space", "720")));
            if (sec.DifferentFirstPage) sectPr.Add(new XElement(w + "titlePg"));
            return sectPr;
        }

        static readonly string[] SectTypes = { "continuous", "nextColumn", "nextPage", "oddPage", "evenPage" };

        static void WriteDocx(DocModel m, Stream s)
        {
            var ms = new MemoryStream();
            using (var pkg = WordprocessingDocument.Create(ms, global::DocumentFormat.OpenXml.WordprocessingDocumentType.Document))
            {
                var main = pkg.AddMainDocumentPart();
                var ctx = new DocxCtx { Main = main, Part = main, M = m };
                var stylesPart = main.AddNewPart<StyleDefinitionsPart>();
                WriteXml(stylesPart, StylesXml(m));
                if (m.Lists.Count > 0) { var np = main.AddNewPart<NumberingDefinitionsPart>(); WriteXml(np, NumberingXml(m)); }
                var body = new XElement(w + "body");
                // one header/footer part for each text a section shows (linked sections share theirs)
                var partIds = new Dictionary<Body, string>(); int picBase = 0;
                Func<Body, bool, string> part = (b, header) =>
                {
                    if (b == null || !b.Paras.Any(p => p.Chars.Count > 0)) return null;
                    if (partIds.TryGetValue(b, out var known)) return known;
                    OpenXmlPart op = header ? (OpenXmlPart)main.AddNewPart<HeaderPart>() : main.AddNewPart<FooterPart>();
                    var pctx = new DocxCtx { Main = main, Part = op, M = m, PicId = picBase += 1000 };
                    var px = new XElement(w + (header ? "hdr" : "ftr"), new XAttribute(XNamespace.Xmlns + "w", W), new XAttribute(XNamespace.Xmlns + "r", R), new XAttribute(XNamespace.Xmlns + "wp", wp.NamespaceName), new XAttribute(XNamespace.Xmlns + "a", a.NamespaceName), new XAttribute(XNamespace.Xmlns + "pic", pic.NamespaceName));
                    WriteBody(pctx, b, px);
                    WriteXml(op, new XDocument(px));
                    return partIds[b] = main.GetIdOfPart(op);
                };
                var liveChars = new HashSet<Ch>(m.Main.Paras.SelectMany(p => p.Chars));
                m.Settings.Bookmarks.RemoveAll(bm => !(bm.Start != null ? liveChars.Contains(bm.Start) : m.Main.Paras.Contains(bm.StartPara)) || !(bm.End != null ? liveChars.Contains(bm.End) : m.Main.Paras.Contains(bm.EndPara)));
                ctx.SectPr = s0 => SectPr(s0, part(s0.Footer, false), part(s0.Header, true), s0.DifferentFirstPage ? part(s0.FirstFooter, false) : null, s0.DifferentFirstPage ? part(s0.FirstHeader, true) : null);
                WriteBody(ctx, m.Main, body);
                body.Add(ctx.SectPr(m.Sections.Last()));
                var root = new XElement(w + "document", new XAttribute(XNamespace.Xmlns + "w", W), new XAttribute(XNamespace.Xmlns + "r", R), new XAttribute(XNamespace.Xmlns + "wp", wp.NamespaceName), new XAttribute(XNamespace.Xmlns + "a", a.NamespaceName), new XAttribute(XNamespace.Xmlns + "pic", pic.NamespaceName));
                var st = m.Settings;
                if (!st.PageColor.IsEmpty) root.Add(new XElement(w + "background", new XAttribute(w + "color", Hex(st.PageColor))));
                root.Add(body);
                WriteXml(main, new XDocument(root));
                var set = new XElement(w + "settings", new XAttribute(XNamespace.Xmlns + "w", W));
                if (!st.PageColor.IsEmpty) set.Add(new XElement(w + "displayBackgroundShape"));
                if (st.AutoHyphenation) set.Add(new XElement(w + "autoHyphenation"));
                if (st.EvenAndOddHeaders) set.Add(new XElement(w + "evenAndOddHeaders"));
                WriteXml(main.AddNewPart<DocumentSettingsPart>(), new XDocument(set));
                if (st.Title != "" || st.Subject != "" || st.Author != "" || st.Keywords != "" || st.Description != "")
                {
                    pkg.PackageProperties.Title = st.Title; pkg.PackageProperties.Subject = st.Subject; pkg.PackageProperties.Creator = st.Author;
                    pkg.PackageProperties.Keywords = st.Keywords; pkg.PackageProperties.Description = st.Description;
                }
            }
            ms.Position = 0; ms.CopyTo(s);
        }

        static void WriteXml(OpenXmlPart part, XDocument x)
        {
            using (var st = part.GetStream(FileMode.Create, FileAccess.Write))
            using (var xw = XmlWriter.Create(st, new XmlWriterSettings { Encoding = new UTF8Encoding(false) })) x.Save(xw);
        }

        static XDocument StylesXml(DocModel m)
        {
            var root = new XElement(w + "styles", new XAttribute(XNamespace.Xmlns + "w", W));
            root.Add(new XElement(w + "docDefaults",
                new XElement(w + "rPrDefault", new XElement(w + "rPr", new XElement(w + "rFonts", new XAttribute(w + "ascii", m.DefaultFont), new XAttribute(w + "hAnsi", m.DefaultFont), new XAttribute(w + "cs", m.DefaultFont)), new XElement(w + "sz", new XAttribute(w + "val", Hp(m.DefaultSize))))),
                new XElement(w + "pPrDefault", new XElement(w + "pPr"))));
            foreach (var st in m.Styles)
            {
                var e = new XElement(w + "style", new XAttribute(w + "type", st.IsParagraph ? "paragraph" : "character"), new XAttribute(w + "styleId", StyleId(st.Name)));
                if (st.Name == "Normal" || st.Name == "Default Paragraph Font") e.Add(new XAttribute(w + "default", "1"));
                e.Add(new XElement(w + "name", new XAttribute(w + "val", st.Name)));
                if (st.Parent != null) e.Add(new XElement(w + "basedOn", new XAttribute(w + "val", StyleId(st.Parent.Name))));
                if (st.IsParagraph) { var ppr = PPr(m, st.P, false); if (ppr.HasElements) e.Add(ppr); }
                var rpr = RPr(st.C, false); if (rpr.HasElements) e.Add(rpr);
                root.Add(e);
            }
            return new XDocument(root);
        }

        static string StyleId(string name) { return new string((name ?? "Style").Where(char.IsLetterOrDigit).ToArray()); }
        static string Hp(float size) { return ((int)Math.Round(size * 2)).ToString(IC); }

        static XDocument NumberingXml(DocModel m)
        {
            var root = new XElement(w + "numbering", new XAttribute(XNamespace.Xmlns + "w", W));
            foreach (var an in m.AbstractLists)
            {
                var e = new XElement(w + "abstractNum", new XAttribute(w + "abstractNumId", an.Index), new XElement(w + "multiLevelType", new XAttribute(w + "val", an.NumberingType == NumberingType.MultiLevel ? "multilevel" : "singleLevel")));
                for (int i = 0; i < an.Levels.Count; i++)
                {
                    var l = an.Levels[i];
                    bool bullet = an.NumberingType == NumberingType.Bullet;
                    string text = bullet ? (l.DisplayFormatString ?? "\u2022") : (l.DisplayFormatString ?? "{0}.").Replace("{0}", "%" + (i + 1)).Replace("{1}", "%2").Replace("{2}", "%3");
                    var lvl = new XElement(w + "lvl", new XAttribute(w + "ilvl", i), new XElement(w + "start", new XAttribute(w + "val", l.Start)),
                        new XElement(w + "numFmt", new XAttribute(w + "val", bullet ? "bullet" : NumFmt(l.NumberingFormat))), new XElement(w + "lvlText", new XAttribute(w + "val", text)));
                    var ppr = PPr(m, l.ParagraphPropertiesM, false); if (ppr.HasElements) lvl.Add(ppr);
                    var rpr = RPr(l.CharM, false); if (rpr.HasElements) lvl.Add(rpr);
                    e.Add(lvl);
                }
                root.Add(e);
            }
            foreach (var nl in m.Lists) root.Add(new XElement(w + "num", new XAttribute(w + "numId", nl.Index + 1), new XElement(w + "abstractNumId", new XAttribute(w + "val", nl.Abstract.Index))));
            return new XDocument(root);
        }

        static string NumFmt(NumberingFormat f)
        {
            switch (f) { case NumberingFormat.UpperRoman: return "upperRoman"; case NumberingFormat.LowerRoman: return "lowerRoman"; case NumberingFormat.UpperLetter: return "upperLetter"; case NumberingFormat.LowerLetter: return "lowerLetter"; case NumberingFormat.Bullet: return "bullet"; case NumberingFormat.None: return "none"; default: return "decimal"; }
        }

        static XElement PPr(DocModel m, ParaFmt p, bool withStyle)
        {
            var e = new XElement(w + "pPr");
            if (withStyle && p.Style != null && m.FindStyle(p.Style, true) != null) e.Add(new XElement(w + "pStyle", new XAttribute(w + "val", StyleId(p.Style))));
            if (p.PageBreakBefore == true) e.Add(new XElement(w + "pageBreakBefore"));
            if (p.SuppressLineNumbers == true) e.Add(new XElement(w + "suppressLineNumbers"));
            if (withStyle && p.List != null) e.Add(new XElement(w + "numPr", new XElement(w + "ilvl", new XAttribute(w + "val", p.ListLevel)), new XElement(w + "numId", new XAttribute(w + "val", p.List.Index + 1))));
            if (p.BackColor.HasValue && !p.BackColor.Value.IsEmpty) e.Add(new XElement(w + "shd", new XAttribute(w + "val", "clear"), new XAttribute(w + "color", "auto"), new XAttribute(w + "fill", Hex(p.BackColor.Value))));
            var sp = new XElement(w + "spacing");
            if (p.SpacingBefore.HasValue) sp.Add(new XAttribute(w + "before", Tw(p.SpacingBefore.Value)));
            if (p.SpacingAfter.HasValue) sp.Add(new XAttribute(w + "after", Tw(p.SpacingAfter.Value)));
            if (p.LineSpacingType.HasValue)
            {
                switch (p.LineSpacingType.Value)
                {
                    case ParagraphLineSpacing.Single: sp.Add(new XAttribute(w + "line", "240"), new XAttribute(w + "lineRule", "auto")); break;
                    case ParagraphLineSpacing.Sesquialteral: sp.Add(new XAttribute(w + "line", "360"), new XAttribute(w + "lineRule", "auto")); break;
                    case ParagraphLineSpacing.Double: sp.Add(new XAttribute(w + "line", "480"), new XAttribute(w + "lineRule", "auto")); break;
                    case ParagraphLineSpacing.Multiple: sp.Add(new XAttribute(w + "line", ((int)Math.Round(240 * (p.LineSpacingMultiplier ?? 1f))).ToString(IC)), new XAttribute(w + "lineRule", "auto")); break;
                    case ParagraphLineSpacing.Exactly: sp.Add(new XAttribute(w + "line", Tw(p.LineSpacing ?? 50)), new XAttribute(w + "lineRule", "exact")); break;
                    case ParagraphLineSpacing.AtLeast: sp.Add(new XAttribute(w + "line", Tw(p.LineSpacing ?? 50)), new XAttribute(w + "lineRule", "atLeast")); break;
                }
            }
            if (sp.HasAttributes) e.Add(sp);
            var ind = new XElement(w + "ind");
            float maxIndent = m == null || m.Sections.Count == 0 ? 3000 : Math.Max(0, m.Sections[0].Width - m.Sections[0].MarginLeft - m.Sections[0].MarginRight - 300);
            Func<float, float> clamp = v => Math.Abs(v) > maxIndent ? 0 : v;
            if (p.LeftIndent.HasValue) ind.Add(new XAttribute(w + "left", Tw(clamp(p.LeftIndent.Value))));
            if (p.RightIndent.HasValue) ind.Add(new XAttribute(w + "right", Tw(clamp(p.RightIndent.Value))));
            if (p.FirstLineIndent.HasValue && p.FirstLineIndentType == ParagraphFirstLineIndent.Hanging) ind.Add(new XAttribute(w + "hanging", Tw(clamp(p.FirstLineIndent.Value))));
            else if (p.FirstLineIndent.HasValue && p.FirstLineIndentType == ParagraphFirstLineIndent.Indented) ind.Add(new XAttribute(w + "firstLine", Tw(clamp(p.FirstLineIndent.Value))));
            if (ind.HasAttributes) e.Add(ind);
            if (p.RightToLeft == true) e.Add(new XElement(w + "bidi"));
            if (p.Alignment.HasValue) e.Add(new XElement(w + "jc", new XAttribute(w + "val", p.Alignment == ParagraphAlignment.Center ? "center" : p.Alignment == ParagraphAlignment.Right ? "right" : p.Alignment == ParagraphAlignment.Justify ? "both" : p.Alignment == ParagraphAlignment.Distribute ? "distribute" : "left")));
            return e;
        }

        static XElement RPr(CharFmt f, bool withStyle)
        {
            var e = new XElement(w + "rPr");
            if (f == null) return e;
            if (withStyle && f.Style != null) e.Add(new XElement(w + "rStyle", new XAttribute(w + "val", StyleId(f.Style))));
            if (f.FontName != null) e.Add(new XElement(w + "rFonts", new XAttribute(w + "ascii", f.FontName), new XAttribute(w + "hAnsi", f.FontName), new XAttribute(w + "cs", f.FontName)));
            if (f.Bold.HasValue) e.Add(new XElement(w + "b", new XAttribute(w + "val", f.Bold.Value ? "1" : "0")));
            if (f.Italic.HasValue) e.Add(new XElement(w + "i", new XAttribute(w + "val", f.Italic.Value ? "1" : "0")));
            if (f.Strikeout.HasValue) e.Add(new XElement(w + "strike", new XAttribute(w + "val", f.Strikeout.Value ? "1" : "0")));
            if (f.Hidden == true) e.Add(new XElement(w + "vanish"));
            if (f.ForeColor.HasValue && !f.ForeColor.Value.IsEmpty) e.Add(new XElement(w + "color", new XAttribute(w + "val", Hex(f.ForeColor.Value))));
            if (f.Spacing.HasValue) e.Add(new XElement(w + "spacing", new XAttribute(w + "val", Tw(f.Spacing.Value))));
            if (f.FontSize.HasValue) e.Add(new XElement(w + "sz", new XAttribute(w + "val", Hp(f.FontSize.Value))));
            if (f.Underline.HasValue) e.Add(new XElement(w + "u", new XAttribute(w + "val", f.Underline.Value ? "single" : "none")));
            if (f.BackColor.HasValue && !f.BackColor.Value.IsEmpty && f.BackColor.Value.A > 0) e.Add(new XElement(w + "shd", new XAttribute(w + "val", "clear"), new XAttribute(w + "color", "auto"), new XAttribute(w + "fill", Hex(f.BackColor.Value))));
            if (f.Superscript == true) e.Add(new XElement(w + "vertAlign", new XAttribute(w + "val", "superscript")));
            else if (f.Subscript == true) e.Add(new XElement(w + "vertAlign", new XAttribute(w + "val", "subscript")));
            return e;
        }

        static void WriteBody(DocxCtx ctx, Body b, XElement parent)
        {
            ctx.Body = b;
            int i = 0;
            while (i < b.Paras.Count)
            {
                var p = b.Paras[i];
                if (ctx.SectPr != null && b == ctx.M.Main)
                {
                    int k = ctx.M.Sections.FindIndex(x => x.Start == p);
                    if (k > 0) parent.Add(new XElement(w + "p", new XElement(w + "pPr", ctx.SectPr(ctx.M.Sections[k - 1]))));
                }
                if (p.Cell != null)
                {
                    var t = p.Cell.Row.Table;
                    parent.Add(TableXml(ctx, t));
                    while (i < b.Paras.Count && b.Paras[i].Cell != null && b.Paras[i].Cell.Row.Table == t) i++;
                    // Word needs a paragraph between two tables and after the last one in a cell
                    if (i < b.Paras.Count && b.Paras[i].Cell != null) parent.Add(new XElement(w + "p"));
                    continue;
                }
                parent.Add(ParaXml(ctx, p));
                i++;
            }
            if (!parent.Elements(w + "p").Any() && !parent.Elements(w + "tbl").Any()) parent.Add(new XElement(w + "p"));
            else if (parent.Elements().LastOrDefault()?.Name == w + "tbl") parent.Add(new XElement(w + "p"));
        }

        static XElement Border(string name, BorderM bm)
        {
            string val = bm.Style == BorderLineStyle.None || bm.Style == BorderLineStyle.Nil ? "nil" : bm.Style == BorderLineStyle.Dashed ? "dashed" : bm.Style == BorderLineStyle.Dotted ? "dotted" : bm.Style == BorderLineStyle.Double ? "double" : bm.Style == BorderLineStyle.Thick ? "thick" : bm.Style == BorderLineStyle.DotDash ? "dotDash" : "single";
            return new XElement(w + name, new XAttribute(w + "val", val), new XAttribute(w + "sz", ((int)Math.Max(2, Math.Round(bm.Width * 8))).ToString(IC)), new XAttribute(w + "space", "0"), new XAttribute(w + "color", bm.Color.IsEmpty ? "auto" : Hex(bm.Color)));
        }

        /// <summary>Column widths in document units, as the layout gives them.</summary>
        static float[] TableWidths(DocModel m, Body b, TableM t)
        {
            var sec = m.Sections[0];
            float content = (sec.Width - sec.MarginLeft - sec.MarginRight) * 72f / 300f;
            return new DevExpress.XtraRichEdit.Internal.Layout(m).ColumnWidths(b ?? m.Main, t, content).Select(x => x * 300f / 72f).ToArray();
        }

        static XElement TableXml(DocxCtx ctx, TableM t)
        {
            var tbl = new XElement(w + "tbl");
            var tblPr = new XElement(w + "tblPr");
            var widths = TableWidths(ctx.M, ctx.Body, t);
            string wtype = t.PreferredWidthType == WidthType.Fixed ? "dxa" : t.PreferredWidthType == WidthType.FiftiethsOfPercent ? "pct" : "auto";
            tblPr.Add(new XElement(w + "tblW", new XAttribute(w + "w", t.PreferredWidthType == WidthType.Fixed ? Tw(Math.Max(t.PreferredWidth, widths.Sum())) : t.PreferredWidthType == WidthType.FiftiethsOfPercent ? ((int)t.PreferredWidth).ToString(IC) : "0"), new XAttribute(w + "type", wtype)));
            if (t.Alignment != TableRowAlignment.Left) tblPr.Add(new XElement(w + "jc", new XAttribute(w + "val", t.Alignment == TableRowAlignment.Center ? "center" : t.Alignment == TableRowAlignment.Right ? "right" : "left")));
            tblPr.Add(new XElement(w + "tblBorders", Border("top", t.Borders[1]), Border("left", t.Borders[0]), Border("bottom", t.Borders[3]), Border("right", t.Borders[2]), Border("insideH", t.Borders[4]), Border("insideV", t.Borders[5])));
            if (!t.BackColor.IsEmpty) tblPr.Add(new XElement(w + "shd", new XAttribute(w + "val", "clear"), new XAttribute(w + "color", "auto"), new XAttribute(w + "fill", Hex(t.BackColor))));
            tblPr.Add(new XElement(w + "tblLayout", new XAttribute(w + "type", t.AutoFit == AutoFitBehaviorType.FixedColumnWidth ? "fixed" : "autofit")));
            tblPr.Add(new XElement(w + "tblCellMar", new XElement(w + "top", new XAttribute(w + "w", Tw(t.TopPadding)), new XAttribute(w + "type", "dxa")), new XElement(w + "left", new XAttribute(w + "w", Tw(t.LeftPadding)), new XAttribute(w + "type", "dxa")), new XElement(w + "bottom", new XAttribute(w + "w", Tw(t.BottomPadding)), new XAttribute(w + "type", "dxa")), new XElement(w + "right", new XAttribute(w + "w", Tw(t.RightPadding)), new XAttribute(w + "type", "dxa"))));
            tblPr.Add(new XElement(w + "tblLook", new XAttribute(w + "firstRow", t.LookFirstRow ? 1 : 0), new XAttribute(w + "lastRow", t.LookLastRow ? 1 : 0), new XAttribute(w + "firstColumn", t.LookFirstColumn ? 1 : 0), new XAttribute(w + "lastColumn", t.LookLastColumn ? 1 : 0), new XAttribute(w + "noHBand", t.LookBandedRows ? 0 : 1), new XAttribute(w + "noVBand", t.LookBandedColumns ? 0 : 1)));
            tbl.Add(tblPr);
            // grid: the widths the layout gives each column
            int cols = Math.Max(1, t.ColumnCount);
            var grid = new XElement(w + "tblGrid");
            for (int c = 0; c < cols; c++) grid.Add(new XElement(w + "gridCol", new XAttribute(w + "w", Tw(widths[c]))));
            tbl.Add(grid);
            foreach (var row in t.Rows)
            {
                var tr = new XElement(w + "tr");
                var trPr = new XElement(w + "trPr");
                if (row.Header) trPr.Add(new XElement(w + "tblHeader"));
                if (row.Height > 0 && row.HeightType != HeightType.Auto) trPr.Add(new XElement(w + "trHeight", new XAttribute(w + "val", Tw(row.Height)), new XAttribute(w + "hRule", row.HeightType == HeightType.Exact ? "exact" : "atLeast")));
                if (t.Alignment != TableRowAlignment.Left) trPr.Add(new XElement(w + "jc", new XAttribute(w + "val", t.Alignment == TableRowAlignment.Center ? "center" : "right")));
                if (trPr.HasElements) tr.Add(trPr);
                int ci = 0;
                foreach (var cell in row.Cells)
                {
                    var tc = new XElement(w + "tc");
                    var tcPr = new XElement(w + "tcPr");
                    float cw = cell.PreferredWidth;
                    if (cell.PreferredWidthType == WidthType.Fixed && cw > 0) tcPr.Add(new XElement(w + "tcW", new XAttribute(w + "w", Tw(cw)), new XAttribute(w + "type", "dxa")));
                    else if (cell.PreferredWidthType == WidthType.FiftiethsOfPercent && cw > 0) tcPr.Add(new XElement(w + "tcW", new XAttribute(w + "w", ((int)cw).ToString(IC)), new XAttribute(w + "type", "pct")));
                    else { float gw = 0; for (int k = ci; k < Math.Min(cols, ci + cell.ColSpan); k++) gw += widths[k]; tcPr.Add(new XElement(w + "tcW", new XAttribute(w + "w", Tw(gw)), new XAttribute(w + "type", "dxa"))); }
                    if (cell.ColSpan > 1) tcPr.Add(new XElement(w + "gridSpan", new XAttribute(w + "val", cell.ColSpan)));
                    if (cell.VMerge == 1) tcPr.Add(new XElement(w + "vMerge", new XAttribute(w + "val", "restart"))); else if (cell.VMerge == 2) tcPr.Add(new XElement(w + "vMerge"));
                    if (cell.Borders != null) tcPr.Add(new XElement(w + "tcBorders", Border("top", cell.Borders[1]), Border("left", cell.Borders[0]), Border("bottom", cell.Borders[3]), Border("right", cell.Borders[2])));
                    if (!cell.BackColor.IsEmpty) tcPr.Add(new XElement(w + "shd", new XAttribute(w + "val", "clear"), new XAttribute(w + "color", "auto"), new XAttribute(w + "fill", Hex(cell.BackColor))));
                    if (cell.LeftPadding.HasValue || cell.RightPadding.HasValue || cell.TopPadding.HasValue || cell.BottomPadding.HasValue)
                    {
                        var mar = new XElement(w + "tcMar");
                        if (cell.TopPadding.HasValue) mar.Add(new XElement(w + "top", new XAttribute(w + "w", Tw(cell.TopPadding.Value)), new XAttribute(w + "type", "dxa")));
                        if (cell.LeftPadding.HasValue) mar.Add(new XElement(w + "left", new XAttribute(w + "w", Tw(cell.LeftPadding.Value)), new XAttribute(w + "type", "dxa")));
                        if (cell.BottomPadding.HasValue) mar.Add(new XElement(w + "bottom", new XAttribute(w + "w", Tw(cell.BottomPadding.Value)), new XAttribute(w + "type", "dxa")));
                        if (cell.RightPadding.HasValue) mar.Add(new XElement(w + "right", new XAttribute(w + "w", Tw(cell.RightPadding.Value)), new XAttribute(w + "type", "dxa")));
                        tcPr.Add(mar);
                    }
                    tcPr.Add(new XElement(w + "vAlign", new XAttribute(w + "val", cell.VAlign == TableCellVerticalAlignment.Center ? "center" : cell.VAlign == TableCellVerticalAlignment.Bottom ? "bottom" : "top")));
                    tc.Add(tcPr);
                    foreach (var p in cell.Paras) tc.Add(ParaXml(ctx, p));
                    tr.Add(tc);
                    ci += cell.ColSpan;
                }
                tbl.Add(tr);
            }
            return tbl;
        }

        static XElement ParaXml(DocxCtx ctx, Para p)
        {
            var pe = new XElement(w + "p");
            var ppr = PPr(ctx.M, p.P, true);
            var mark = RPr(p.Mark, true); if (mark.HasElements) ppr.Add(mark);
            if (ppr.HasElements) pe.Add(ppr);
            // bookmarks that start or end in this paragraph split its runs where they do
            var marks = new List<(int at, bool start, int id, string name)>();
            var bms = ctx.Body == ctx.M.Main ? ctx.M.Settings.Bookmarks : new List<BookmarkM>();
            for (int bi = 0; bi < bms.Count; bi++)
            {
                var bm = bms[bi];
                int sa = bm.Start != null ? p.Chars.IndexOf(bm.Start) : bm.StartPara == p ? p.Chars.Count : -1;
                int ea = bm.End != null ? p.Chars.IndexOf(bm.End) : bm.EndPara == p ? p.Chars.Count : -1;
                if (sa >= 0) marks.Add((sa, true, bi, bm.Name));
                if (ea >= 0) marks.Add((ea, false, bi, bm.Name));
            }
            marks.Sort((x, y) => x.at != y.at ? x.at.CompareTo(y.at) : y.start.CompareTo(x.start));
            int i = 0, mi = 0;
            Action<int> emit = at =>
            {
                for (; mi < marks.Count && marks[mi].at <= at; mi++)
                    pe.Add(marks[mi].start ? new XElement(w + "bookmarkStart", new XAttribute(w + "id", marks[mi].id), new XAttribute(w + "name", marks[mi].name)) : new XElement(w + "bookmarkEnd", new XAttribute(w + "id", marks[mi].id)));
            };
            while (i < p.Chars.Count)
            {
                emit(i);
                int lim = mi < marks.Count ? Math.Min(p.Chars.Count, marks[mi].at) : p.Chars.Count;
                var ch = p.Chars[i];
                XElement target = pe;
                if (ch.Link != null)
                {
                    var link = ch.Link;
                    var hl = new XElement(w + "hyperlink");
                    if (!string.IsNullOrEmpty(link.NavigateUri) && Uri.TryCreate(link.NavigateUri, UriKind.RelativeOrAbsolute, out var uri))
                    {
                        try { var rel = ctx.Part.AddHyperlinkRelationship(uri, true); hl.Add(new XAttribute(r + "id", rel.Id)); } catch (Exception) { }
                    }
                    if (!string.IsNullOrEmpty(link.Anchor)) hl.Add(new XAttribute(w + "anchor", link.Anchor));
                    if (!string.IsNullOrEmpty(link.ToolTip)) hl.Add(new XAttribute(w + "tooltip", link.ToolTip));
                    int j = i;
                    while (j < lim && p.Chars[j].Link == link) j++;
                    Runs(ctx, p, i, j, hl);
                    pe.Add(hl);
                    i = j; continue;
                }
                int k = i;
                while (k < lim && p.Chars[k].Link == null) k++;
                Runs(ctx, p, i, k, pe);
                i = k;
            }
            emit(p.Chars.Count);
            return pe;
        }

        static void Runs(DocxCtx ctx, Para p, int from, int to, XElement parent)
        {
            int i = from;
            while (i < to)
            {
                var ch = p.Chars[i];
                var rpr = RPr(ch.F, true);
                if (ch.Field != null)
                {
                    var run = new XElement(w + "r"); if (rpr.HasElements) run.Add(rpr); run.Add(new XElement(w + "t", "1"));
                    parent.Add(new XElement(w + "fldSimple", new XAttribute(w + "instr", " " + ch.Field + " "), run));
                    i++; continue;
                }
                if (ch.Img != null)
                {
                    var run = new XElement(w + "r"); if (rpr.HasElements) run.Add(rpr);
                    run.Add(Drawing(ctx, ch.Img));
                    parent.Add(run); i++; continue;
                }
                var r0 = new XElement(w + "r"); if (rpr.HasElements) r0.Add(rpr);
                var sb = new StringBuilder();
                Action flush = () => { if (sb.Length > 0) { r0.Add(new XElement(w + "t", new XAttribute(XNamespace.Xml + "space", "preserve"), sb.ToString())); sb.Clear(); } };
                while (i < to && p.Chars[i].F == ch.F && p.Chars[i].Img == null && p.Chars[i].Field == null)
                {
                    char c = p.Chars[i].C;
                    if (c == '\t') { flush(); r0.Add(new XElement(w + "tab")); }
                    else if (c == '\n') { flush(); r0.Add(new XElement(w + "br")); }
                    else if (c == '\u000E') { flush(); r0.Add(new XElement(w + "br", new XAttribute(w + "type", "column"))); }
                    else if (c >= 0x20 || c == 0x9) sb.Append(c);
                    i++;
                }
                flush();
                parent.Add(r0);
            }
        }

        static XElement Drawing(DocxCtx ctx, ImgData img)
        {
            ImagePart ip;
            if (ctx.Part is HeaderPart hp) ip = hp.AddImagePart(ImagePartType.Png);
            else if (ctx.Part is FooterPart fp) ip = fp.AddImagePart(ImagePartType.Png);
            else ip = ctx.Main.AddImagePart(ImagePartType.Png);
            using (var st = ip.GetStream(FileMode.Create, FileAccess.Write)) st.Write(img.Png, 0, img.Png.Length);
            string rid = ctx.Part.GetIdOfPart(ip);
            int id = ++ctx.PicId;
            long cx = (long)(img.Width * 3048), cy = (long)(img.Height * 3048); // EMU: 914400 per inch / 300
            var graphic = new XElement(a + "graphic", new XElement(a + "graphicData", new XAttribute("uri", "http://schemas.openxmlformats.org/drawingml/2006/picture"),
                new XElement(pic + "pic",
                    new XElement(pic + "nvPicPr", new XElement(pic + "cNvPr", new XAttribute("id", id), new XAttribute("name", "Picture " + id)), new XElement(pic + "cNvPicPr")),
                    new XElement(pic + "blipFill", new XElement(a + "blip", new XAttribute(r + "embed", rid)), new XElement(a + "stretch", new XElement(a + "fillRect"))),
                    new XElement(pic + "spPr", new XElement(a + "xfrm", new XElement(a + "off", new XAttribute("x", 0), new XAttribute("y", 0)), new XElement(a + "ext", new XAttribute("cx", cx), new XAttribute("cy", cy))), new XElement(a + "prstGeom", new XAttribute("prst", "rect"), new XElement(a + "avLst"))))));
            var spPr = graphic.Descendants(pic + "spPr").First();
            if (img.Fill.HasValue) spPr.Add(new XElement(a + "solidFill", new XElement(a + "srgbClr", new XAttribute("val", Hex(img.Fill.Value)))));
            if (img.Line.HasValue || img.LineWidth > 0) spPr.Add(new XElement(a + "ln", new XAttribute("w", (long)((img.LineWidth > 0 ? img.LineWidth : 0.75f) * 12700)), new XElement(a + "solidFill", new XElement(a + "srgbClr", new XAttribute("val", Hex(img.Line ?? Color.Black))))));
            if (img.Floating && img.Wrap != TextWrappingType.InLineWithText)
            {
                long ox = (long)(img.OffsetX * 3048), oy = (long)(img.OffsetY * 3048);
                bool aligned = img.HAlign != ShapeHorizontalAlignment.None || img.VAlign != ShapeVerticalAlignment.None || (ox == 0 && oy == 0);
                string wrap = img.Wrap == TextWrappingType.TopAndBottom ? "wrapTopAndBottom" : img.Wrap == TextWrappingType.Square ? "wrapSquare" : img.Wrap == TextWrappingType.Tight ? "wrapTight" : img.Wrap == TextWrappingType.Through ? "wrapThrough" : "wrapNone";
                var wrapE = new XElement(wp + wrap);
                if (wrap == "wrapSquare") wrapE.Add(new XAttribute("wrapText", "bothSides"));
                if (wrap == "wrapTight" || wrap == "wrapThrough") wrapE.Add(new XAttribute("wrapText", "bothSides"), new XElement(wp + "wrapPolygon", new XAttribute("edited", 0), new XElement(wp + "start", new XAttribute("x", 0), new XAttribute("y", 0)), new XElement(wp + "lineTo", new XAttribute("x", 0), new XAttribute("y", 21600)), new XElement(wp + "lineTo", new XAttribute("x", 21600), new XAttribute("y", 21600)), new XElement(wp + "lineTo", new XAttribute("x", 21600), new XAttribute("y", 0)), new XElement(wp + "lineTo", new XAttribute("x", 0), new XAttribute("y", 0))));
                var anchor = new XElement(wp + "anchor", new XAttribute("distT", 0), new XAttribute("distB", 0), new XAttribute("distL", 0), new XAttribute("distR", 0), new XAttribute("simplePos", 0), new XAttribute("relativeHeight", 251658240 + img.Z * 1024 + id), new XAttribute("behindDoc", img.Wrap == TextWrappingType.BehindText ? 1 : 0), new XAttribute("locked", 0), new XAttribute("layoutInCell", 1), new XAttribute("allowOverlap", 1),
                    new XElement(wp + "simplePos", new XAttribute("x", 0), new XAttribute("y", 0)),
                    aligned ? new XElement(wp + "positionH", new XAttribute("relativeFrom", "margin"), new XElement(wp + "align", img.HAlign == ShapeHorizontalAlignment.Left ? "left" : img.HAlign == ShapeHorizontalAlignment.Right ? "right" : "center"))
                        : new XElement(wp + "positionH", new XAttribute("relativeFrom", "page"), new XElement(wp + "posOffset", ox)),
                    aligned && img.VAlign != ShapeVerticalAlignment.None ? new XElement(wp + "positionV", new XAttribute("relativeFrom", "margin"), new XElement(wp + "align", img.VAlign == ShapeVerticalAlignment.Top ? "top" : img.VAlign == ShapeVerticalAlignment.Bottom ? "bottom" : "center"))
                        : new XElement(wp + "positionV", new XAttribute("relativeFrom", aligned ? "paragraph" : "page"), new XElement(wp + "posOffset", aligned ? 0 : oy)),
                    new XElement(wp + "extent", new XAttribute("cx", cx), new XAttribute("cy", cy)),
                    wrapE,
                    new XElement(wp + "docPr", new XAttribute("id", id), new XAttribute("name", img.Name ?? "Picture")), graphic);
                return new XElement(w + "drawing", anchor);
            }
            return new XElement(w + "drawing", new XElement(wp + "inline", new XAttribute("distT", 0), new XAttribute("distB", 0), new XAttribute("distL", 0), new XAttribute("distR", 0),
                new XElement(wp + "extent", new XAttribute("cx", cx), new XAttribute("cy", cy)), new XElement(wp + "docPr", new XAttribute("id", id), new XAttribute("name", img.Name ?? "Picture")), graphic));
        }

        // ------------------------------------------------------------ DOCX reading
        static float FromTw(string s) { return float.TryParse(s, NumberStyles.Float, IC, out var v) ? v / 4.8f : 0; }
        static string Val(XElement e, string attr = "val") { return e?.Attribute(w + attr)?.Value; }
        static bool On(XElement e) { if (e == null) return false; var v = Val(e); return v == null || v == "1" || v == "true" || v == "on"; }
        static Color? Col(string hex) { if (string.IsNullOrEmpty(hex) || hex == "auto") return null; try { return Color.FromArgb(255, Color.FromArgb(int.Parse(hex, NumberStyles.HexNumber))); } catch (Exception) { return null; } }

        sealed class ReadCtx { public Dictionary<string, BookmarkM> Marks = new Dictionary<string, BookmarkM>(); public List<(BookmarkM bm, bool start, Para p, int at)> PendingMarks = new List<(BookmarkM, bool, Para, int)>(); public List<(XElement sectPr, Para next)> Breaks = new List<(XElement, Para)>(); public XElement PendingBreak; public OpenXmlPart Part; public DocModel M; public Dictionary<string, string> StyleNames = new Dictionary<string, string>(); public Dictionary<string, NumberingList> Nums = new Dictionary<string, NumberingList>(); }

        static DocModel ReadDocx(Stream s)
        {
            var m = new DocModel();
            using (var pkg = WordprocessingDocument.Open(s, false))
            {
                var main = pkg.MainDocumentPart;
                var ctx = new ReadCtx { Part = main, M = m };
                if (main.StyleDefinitionsPart != null) ReadStyles(ctx, XDocument.Load(main.StyleDefinitionsPart.GetStream()));
                if (main.NumberingDefinitionsPart != null) ReadNumbering(ctx, XDocument.Load(main.NumberingDefinitionsPart.GetStream()));
                var doc = XDocument.Load(main.GetStream());
                var body = doc.Root.Element(w + "body");
                var bg = Col(Val(doc.Root.Element(w + "background"), "color")); if (bg.HasValue) m.Settings.PageColor = bg.Value;
                if (main.DocumentSettingsPart != null)
                {
                    var set = XDocument.Load(main.DocumentSettingsPart.GetStream()).Root;
                    m.Settings.AutoHyphenation = On(set.Element(w + "autoHyphenation")); m.Settings.EvenAndOddHeaders = On(set.Element(w + "evenAndOddHeaders"));
                }
                var pp = pkg.PackageProperties;
                m.Settings.Title = pp.Title ?? ""; m.Settings.Subject = pp.Subject ?? ""; m.Settings.Author = pp.Creator ?? ""; m.Settings.Keywords = pp.Keywords ?? ""; m.Settings.Description = pp.Description ?? "";
                m.Main = new Body(m); m.Main.Paras.Clear();
                ReadBlocks(ctx, body, m.Main, null);
                if (m.Main.Paras.Count == 0 || m.Main.Paras.Last().Cell != null) m.Main.Paras.Add(new Para());
                var finalPr = body.Element(w + "sectPr");
                var prs = ctx.Breaks.Select(x => x.sectPr).ToList(); prs.Add(finalPr);
                m.Sections.Clear();
                for (int si = 0; si < prs.Count; si++)
                {
                    var sec = new SectionM();
                    if (si > 0) sec.Start = ctx.Breaks[si - 1].next;
                    ReadSection(ctx, main, prs[si], sec);
                    if (si > 0 && sec.Footer == null) { sec.Footer = m.Sections[si - 1].Footer; sec.FooterLinked = true; }
                    if (si > 0 && sec.Header == null) { sec.Header = m.Sections[si - 1].Header; sec.HeaderLinked = true; }
                    m.Sections.Add(sec);
                }
            }
            return m;
        }

        static void ReadSection(ReadCtx ctx, MainDocumentPart main, XElement sectPr, SectionM sec)
        {
            var m = ctx.M;
                if (sectPr != null)
                {
                    var pg = sectPr.Element(w + "pgSz");
                    if (pg != null) { sec.PageWidth = FromTw(Val(pg, "w")); sec.PageHeight = FromTw(Val(pg, "h")); sec.Landscape = Val(pg, "orient") == "landscape" || sec.PageWidth > sec.PageHeight; sec.PaperKind = DevExpress.Drawing.Printing.DXPaperSizes.KindOf(Math.Min(sec.PageWidth, sec.PageHeight) / 3f, Math.Max(sec.PageWidth, sec.PageHeight) / 3f); }
                    var mar = sectPr.Element(w + "pgMar");
                    if (mar != null) { sec.MarginTop = Math.Abs(FromTw(Val(mar, "top"))); sec.MarginBottom = Math.Abs(FromTw(Val(mar, "bottom"))); sec.MarginLeft = FromTw(Val(mar, "left")); sec.MarginRight = FromTw(Val(mar, "right")); if (Val(mar, "header") != null) sec.HeaderOffset = FromTw(Val(mar, "header")); if (Val(mar, "footer") != null) sec.FooterOffset = FromTw(Val(mar, "footer")); }
                    sec.DifferentFirstPage = sectPr.Element(w + "titlePg") != null && On(sectPr.Element(w + "titlePg"));
                    int ti = Array.IndexOf(SectTypes, Val(sectPr.Element(w + "type")) ?? ""); if (ti >= 0) sec.StartType = (SectionStartType)ti;
                    if (int.TryParse(Val(sectPr.Element(w + "cols"), "num"), out var cols) && cols > 0) sec.Columns = cols;
                    var ln = sectPr.Element(w + "lnNumType");
                    if (ln != null) { var rs = Val(ln, "restart"); sec.LineNumbering = rs == "newPage" || rs == null ? 2 : rs == "newSection" ? 3 : 1; if (int.TryParse(Val(ln, "countBy"), out var cb) && cb > 0) sec.LineNumberingStep = cb; }
                    foreach (var fr in sectPr.Elements(w + "footerReference"))
                    {
                        var part = main.GetPartById(fr.Attribute(r + "id").Value);
                        var b = new Body(m); b.Paras.Clear();
                        ReadBlocks(new ReadCtx { Part = part, M = m, StyleNames = ctx.StyleNames, Nums = ctx.Nums }, XDocument.Load(part.GetStream()).Root, b, null);
                        if (b.Paras.Count == 0) b.Paras.Add(new Para());
                        // Even-page footers, and in the loop below even-page headers, are dropped
                        // here, while DevExpress keeps even-page headers and footers.
                        if (Val(fr, "type") == "first") sec.FirstFooter = b; else if (Val(fr, "type") != "even") sec.Footer = b;
                    }
                    foreach (var hr in sectPr.Elements(w + "headerReference"))
                    {
                        var part = main.GetPartById(hr.Attribute(r + "id").Value);
                        var b = new Body(m); b.Paras.Clear();
                        ReadBlocks(new ReadCtx { Part = part, M = m, StyleNames = ctx.StyleNames, Nums = ctx.Nums }, XDocument.Load(part.GetStream()).Root, b, null);
                        if (b.Paras.Count == 0) b.Paras.Add(new Para());
                        if (Val(hr, "type") == "first") sec.FirstHeader = b; else if (Val(hr, "type") != "even") sec.Header = b;
                    }
                }
                    }

        static void ReadStyles(ReadCtx ctx, XDocument x)
        {
            var m = ctx.M;
            var defaults = x.Root.Element(w + "docDefaults")?.Element(w + "rPrDefault")?.Element(w + "rPr");
            if (defaults != null) { var f = ReadRPr(ctx, defaults); if (f.FontName != null) m.DefaultFont = f.FontName; if (f.FontSize.HasValue) m.DefaultSize = f.FontSize.Value; }
            var parents = new List<(StyleM s, string basedOn)>();
            foreach (var st in x.Root.Elements(w + "style"))
            {
                // Only paragraph and character styles are read here, so table and numbering styles
                // are lost, unlike DevExpress, which imports them.
                string type = Val(st, "type"); if (type != "paragraph" && type != "character") continue;
                string id = st.Attribute(w + "styleId")?.Value; string name = Val(st.Element(w + "name")) ?? id;
                ctx.StyleNames[id ?? name] = name;
                bool para = type == "paragraph";
                var sm = m.FindStyle(name, para);
                if (sm == null) { sm = new StyleM { Name = name, IsParagraph = para }; m.Styles.Add(sm); }
                if (st.Element(w + "rPr") != null) sm.C = ReadRPr(ctx, st.Element(w + "rPr"));
                if (para && st.Element(w + "pPr") != null) sm.P = ReadPPr(ctx, st.Element(w + "pPr"));
                var bo = Val(st.Element(w + "basedOn")); if (bo != null) parents.Add((sm, bo));
            }
            foreach (var (s, bo) in parents) { ctx.StyleNames.TryGetValue(bo, out var pn); var p = m.FindStyle(pn ?? bo, s.IsParagraph); if (p != s) s.Parent = p; }
        }

        static void ReadNumbering(ReadCtx ctx, XDocument x)
        {
            var m = ctx.M; var abs = new Dictionary<string, AbstractNumberingList>();
            foreach (var an in x.Root.Elements(w + "abstractNum"))
            {
                var l = new AbstractNumberingList(m) { Index = m.AbstractLists.Count }; m.AbstractLists.Add(l);
                abs[an.Attribute(w + "abstractNumId")?.Value ?? ""] = l;
                bool bullet = false;
                foreach (var lvl in an.Elements(w + "lvl"))
                {
                    int il = int.TryParse(lvl.Attribute(w + "ilvl")?.Value, out var v) ? v : 0; if (il < 0 || il > 8) continue;
                    var L = l.Levels[il];
                    if (int.TryParse(Val(lvl.Element(w + "start")), out var st)) L.Start = st;
                    var fmt = Val(lvl.Element(w + "numFmt")) ?? "decimal";
                    if (fmt == "bullet") { if (il == 0) bullet = true; L.NumberingFormat = NumberingFormat.Bullet; }
                    else L.NumberingFormat = fmt == "upperRoman" ? NumberingFormat.UpperRoman : fmt == "lowerRoman" ? NumberingFormat.LowerRoman : fmt == "upperLetter" ? NumberingFormat.UpperLetter : fmt == "lowerLetter" ? NumberingFormat.LowerLetter : NumberingFormat.Decimal;
                    var text = Val(lvl.Element(w + "lvlText")) ?? "";
                    L.DisplayFormatString = fmt == "bullet" ? text : System.Text.RegularExpressions.Regex.Replace(text, "%(\\d)", mm => "{" + (int.Parse(mm.Groups[1].Value) - 1 - il + 0 >= 0 ? 0 : 0) + "}");
                    if (lvl.Element(w + "pPr") != null) L.ParagraphPropertiesM = ReadPPr(ctx, lvl.Element(w + "pPr"));
                    if (lvl.Element(w + "rPr") != null) L.CharM = ReadRPr(ctx, lvl.Element(w + "rPr"));
                }
                l.NumberingType = bullet ? NumberingType.Bullet : NumberingType.Simple;
            }
            foreach (var num in x.Root.Elements(w + "num"))
            {
                var id = num.Attribute(w + "numId")?.Value ?? "";
                if (abs.TryGetValue(Val(num.Element(w + "abstractNumId")) ?? "", out var al)) { var nl = new NumberingList { Abstract = al, Index = m.Lists.Count }; m.Lists.Add(nl); ctx.Nums[id] = nl; }
            }
        }

        static CharFmt ReadRPr(ReadCtx ctx, XElement e)
        {
            var f = new CharFmt();
            if (e == null) return f;
            var rs = Val(e.Element(w + "rStyle")); if (rs != null) f.Style = ctx.StyleNames.TryGetValue(rs, out var n) ? n : rs;
            var rf = e.Element(w + "rFonts"); if (rf != null) f.FontName = Val(rf, "ascii") ?? Val(rf, "hAnsi") ?? Val(rf, "cs");
            if (e.Element(w + "b") != null) f.Bold = On(e.Element(w + "b"));
            if (e.Element(w + "i") != null) f.Italic = On(e.Element(w + "i"));
            if (e.Element(w + "strike") != null) f.Strikeout = On(e.Element(w + "strike"));
            if (e.Element(w + "vanish") != null) f.Hidden = On(e.Element(w + "vanish"));
            if (e.Element(w + "u") != null) f.Underline = Val(e.Element(w + "u")) != "none";
            var c = Col(Val(e.Element(w + "color"))); if (c.HasValue) f.ForeColor = c;
            if (float.TryParse(Val(e.Element(w + "sz")), NumberStyles.Float, IC, out var sz)) f.FontSize = sz / 2f;
            if (e.Element(w + "spacing") != null) f.Spacing = FromTw(Val(e.Element(w + "spacing")));
            var shd = Col(Val(e.Element(w + "shd"), "fill")); if (shd.HasValue) f.BackColor = shd;
            var hl = Val(e.Element(w + "highlight")); if (hl != null && hl != "none") { var hc = Color.FromName(hl); if (hc.IsKnownColor) f.BackColor = hc; }
            var va = Val(e.Element(w + "vertAlign")); if (va == "superscript") f.Superscript = true; else if (va == "subscript") f.Subscript = true;
            return f;
        }

        static ParaFmt ReadPPr(ReadCtx ctx, XElement e)
        {
            var p = new ParaFmt();
            if (e == null) return p;
            var ps = Val(e.Element(w + "pStyle")); if (ps != null) p.Style = ctx.StyleNames.TryGetValue(ps, out var n) ? n : ps;
            var jc = Val(e.Element(w + "jc")); if (jc != null) p.Alignment = jc == "center" ? ParagraphAlignment.Center : jc == "right" || jc == "end" ? ParagraphAlignment.Right : jc == "both" ? ParagraphAlignment.Justify : jc == "distribute" ? ParagraphAlignment.Distribute : ParagraphAlignment.Left;
            var ind = e.Element(w + "ind");
            if (ind != null)
            {
                var l = Val(ind, "left") ?? Val(ind, "start"); if (l != null) p.LeftIndent = FromTw(l);
                var rr = Val(ind, "right") ?? Val(ind, "end"); if (rr != null) p.RightIndent = FromTw(rr);
                if (Val(ind, "hanging") != null) { p.FirstLineIndent = FromTw(Val(ind, "hanging")); p.FirstLineIndentType = ParagraphFirstLineIndent.Hanging; }
                else if (Val(ind, "firstLine") != null) { p.FirstLineIndent = FromTw(Val(ind, "firstLine")); p.FirstLineIndentType = ParagraphFirstLineIndent.Indented; }
            }
            var sp = e.Element(w + "spacing");
            if (sp != null)
            {
                if (Val(sp, "before") != null) p.SpacingBefore = FromTw(Val(sp, "before"));
                if (Val(sp, "after") != null) p.SpacingAfter = FromTw(Val(sp, "after"));
                if (Val(sp, "line") != null && float.TryParse(Val(sp, "line"), NumberStyles.Float, IC, out var line))
                {
                    var rule = Val(sp, "lineRule") ?? "auto";
                    if (rule == "exact") { p.LineSpacingType = ParagraphLineSpacing.Exactly; p.LineSpacing = line / 4.8f; }
                    else if (rule == "atLeast") { p.LineSpacingType = ParagraphLineSpacing.AtLeast; p.LineSpacing = line / 4.8f; }
                    else if (Math.Abs(line - 240) < 1) p.LineSpacingType = ParagraphLineSpacing.Single;
                    else if (Math.Abs(line - 360) < 1) p.LineSpacingType = ParagraphLineSpacing.Sesquialteral;
                    else if (Math.Abs(line - 480) < 1) p.LineSpacingType = ParagraphLineSpacing.Double;
                    else { p.LineSpacingType = ParagraphLineSpacing.Multiple; p.LineSpacingMultiplier = line / 240f; }
                }
            }
            var shd = Col(Val(e.Element(w + "shd"), "fill")); if (shd.HasValue) p.BackColor = shd;
            if (e.Element(w + "pageBreakBefore") != null) p.PageBreakBefore = On(e.Element(w + "pageBreakBefore"));
            if (e.Element(w + "suppressLineNumbers") != null) p.SuppressLineNumbers = On(e.Element(w + "suppressLineNumbers"));
            if (e.Element(w + "bidi") != null) p.RightToLeft = On(e.Element(w + "bidi"));
            var numPr = e.Element(w + "numPr");
            if (numPr != null && ctx.Nums.TryGetValue(Val(numPr.Element(w + "numId")) ?? "", out var nl)) { p.List = nl; p.ListLevel = int.TryParse(Val(numPr.Element(w + "ilvl")), out var il) ? il : 0; }
            return p;
        }

        static void ReadBlocks(ReadCtx ctx, XElement parent, Body b, CellM cell)
        {
            foreach (var e in parent.Elements())
            {
                if (e.Name == w + "p") ReadPara(ctx, e, b, cell);
                else if (e.Name == w + "tbl") { if (cell == null) ReadTable(ctx, e, b); else foreach (var p in e.Descendants(w + "p")) ReadPara(ctx, p, b, cell); }
                else if (e.Name == w + "sdt") ReadBlocks(ctx, e.Element(w + "sdtContent") ?? e, b, cell);
            }
        }

        static BorderM ReadBorder(XElement e, BorderM def)
        {
            if (e == null) return def;
            var v = Val(e) ?? "single";
            var bm = new BorderM();
            bm.Style = v == "nil" || v == "none" ? BorderLineStyle.None : v == "dashed" ? BorderLineStyle.Dashed : v == "dotted" ? BorderLineStyle.Dotted : v == "double" ? BorderLineStyle.Double : v == "thick" ? BorderLineStyle.Thick : v == "dotDash" ? BorderLineStyle.DotDash : BorderLineStyle.Single;
            if (float.TryParse(Val(e, "sz"), NumberStyles.Float, IC, out var sz)) bm.Width = sz / 8f;
            bm.Color = Col(Val(e, "color")) ?? Color.Black;
            return bm;
        }

        static void ReadTable(ReadCtx ctx, XElement tbl, Body b)
        {
            var t = new TableM();
            var pr = tbl.Element(w + "tblPr");
            if (pr != null)
            {
                var tw = pr.Element(w + "tblW");
                if (tw != null) { var type = Val(tw, "type"); if (type == "dxa") { t.PreferredWidthType = WidthType.Fixed; t.PreferredWidth = FromTw(Val(tw, "w")); } else if (type == "pct") { t.PreferredWidthType = WidthType.FiftiethsOfPercent; var s = Val(tw, "w") ?? "0"; t.PreferredWidth = s.EndsWith("%") ? float.Parse(s.TrimEnd('%'), IC) * 50 : float.Parse(s, IC); } }
                var jc = Val(pr.Element(w + "jc")); if (jc == "center") t.Alignment = TableRowAlignment.Center; else if (jc == "right" || jc == "end") t.Alignment = TableRowAlignment.Right;
                var bd = pr.Element(w + "tblBorders");
                if (bd != null) { t.Borders[0] = ReadBorder(bd.Element(w + "left") ?? bd.Element(w + "start"), t.Borders[0]); t.Borders[1] = ReadBorder(bd.Element(w + "top"), t.Borders[1]); t.Borders[2] = ReadBorder(bd.Element(w + "right") ?? bd.Element(w + "end"), t.Borders[2]); t.Borders[3] = ReadBorder(bd.Element(w + "bottom"), t.Borders[3]); t.Borders[4] = ReadBorder(bd.Element(w + "insideH"), t.Borders[4]); t.Borders[5] = ReadBorder(bd.Element(w + "insideV"), t.Borders[5]); }
                else if (pr.Element(w + "tblStyle") == null) foreach (var x in t.Borders) x.Style = BorderLineStyle.None;
                var shd = Col(Val(pr.Element(w + "shd"), "fill")); if (shd.HasValue) t.BackColor = shd.Value;
                if (Val(pr.Element(w + "tblLayout"), "type") == "fixed") t.AutoFit = AutoFitBehaviorType.FixedColumnWidth;
                var look = pr.Element(w + "tblLook");
                if (look != null)
                {
                    Func<string, bool> lk = n => Val(look, n) == "1" || Val(look, n) == "true";
                    t.LookFirstRow = lk("firstRow"); t.LookLastRow = lk("lastRow"); t.LookFirstColumn = lk("firstColumn"); t.LookLastColumn = lk("lastColumn"); t.LookBandedRows = !lk("noHBand"); t.LookBandedColumns = !lk("noVBand");
                }
                var mar = pr.Element(w + "tblCellMar");
                if (mar != null) { if (mar.Element(w + "left") != null) t.LeftPadding = FromTw(Val(mar.Element(w + "left"), "w")); if (mar.Element(w + "right") != null) t.RightPadding = FromTw(Val(mar.Element(w + "right"), "w")); if (mar.Element(w + "top") != null) t.TopPadding = FromTw(Val(mar.Element(w + "top"), "w")); if (mar.Element(w + "bottom") != null) t.BottomPadding = FromTw(Val(mar.Element(w + "bottom"), "w")); }
            }
            else foreach (var x in t.Borders) x.Style = BorderLineStyle.None;
            foreach (var tr in tbl.Elements(w + "tr"))
            {
                var row = new RowM { Table = t }; t.Rows.Add(row);
                var trPr = tr.Element(w + "trPr");
                if (trPr != null)
                {
                    var th = trPr.Element(w + "trHeight");
                    if (th != null) { row.Height = FromTw(Val(th)); row.HeightType = Val(th, "hRule") == "exact" ? HeightType.Exact : HeightType.AtLeast; }
                    row.Header = trPr.Element(w + "tblHeader") != null;
                }
                foreach (var tc in tr.Elements(w + "tc"))
                {
                    var cell = new CellM { Row = row }; row.Cells.Add(cell);
                    var cp = tc.Element(w + "tcPr");
                    if (cp != null)
                    {
                        var tw = cp.Element(w + "tcW");
                        if (tw != null) { var type = Val(tw, "type"); if (type == "dxa") { cell.PreferredWidthType = WidthType.Fixed; cell.PreferredWidth = FromTw(Val(tw, "w")); } else if (type == "pct") { cell.PreferredWidthType = WidthType.FiftiethsOfPercent; float.TryParse((Val(tw, "w") ?? "0").TrimEnd('%'), NumberStyles.Float, IC, out var pw); cell.PreferredWidth = pw; } }
                        if (int.TryParse(Val(cp.Element(w + "gridSpan")), out var gs)) cell.ColSpan = Math.Max(1, gs);
                        var vm = cp.Element(w + "vMerge"); if (vm != null) cell.VMerge = Val(vm) == "restart" ? 1 : 2;
                        var bd = cp.Element(w + "tcBorders");
                        if (bd != null) { cell.Borders = new BorderM[4]; var tb = t.Borders; cell.Borders[0] = ReadBorder(bd.Element(w + "left") ?? bd.Element(w + "start"), tb[0].Clone()); cell.Borders[1] = ReadBorder(bd.Element(w + "top"), tb[1].Clone()); cell.Borders[2] = ReadBorder(bd.Element(w + "right") ?? bd.Element(w + "end"), tb[2].Clone()); cell.Borders[3] = ReadBorder(bd.Element(w + "bottom"), tb[3].Clone()); }
                        var shd = Col(Val(cp.Element(w + "shd"), "fill")); if (shd.HasValue) cell.BackColor = shd.Value;
                        var va = Val(cp.Element(w + "vAlign")); cell.VAlign = va == "center" ? TableCellVerticalAlignment.Center : va == "bottom" ? TableCellVerticalAlignment.Bottom : TableCellVerticalAlignment.Top;
                        var mar = cp.Element(w + "tcMar");
                        if (mar != null) { if (mar.Element(w + "left") != null) cell.LeftPadding = FromTw(Val(mar.Element(w + "left"), "w")); if (mar.Element(w + "right") != null) cell.RightPadding = FromTw(Val(mar.Element(w + "right"), "w")); if (mar.Element(w + "top") != null) cell.TopPadding = FromTw(Val(mar.Element(w + "top"), "w")); if (mar.Element(w + "bottom") != null) cell.BottomPadding = FromTw(Val(mar.Element(w + "bottom"), "w")); }
                    }
                    ReadBlocks(ctx, tc, b, cell);
                    if (cell.Paras.Count == 0) { var p = new Para { Cell = cell }; cell.Paras.Add(p); b.Paras.Add(p); }
                }
                if (row.Cells.Count == 0) t.Rows.Remove(row);
            }
        }

        static void ReadPara(ReadCtx ctx, XElement pe, Body b, CellM cell)
        {
            var p = new Para { Cell = cell };
            var ppr = pe.Element(w + "pPr");
            var brk = ppr?.Element(w + "sectPr");
            if (brk != null && cell == null && b == ctx.M.Main)
            {
                bool empty = !pe.Elements().Any(x => x.Name != w + "pPr");
                if (!empty) { FinishPara(ctx, pe, b, cell, p, ppr); }
                ctx.PendingBreak = brk; return;
            }
            FinishPara(ctx, pe, b, cell, p, ppr);
        }

        static void FinishPara(ReadCtx ctx, XElement pe, Body b, CellM cell, Para p, XElement ppr)
        {
            if (ctx.PendingBreak != null && b == ctx.M.Main) { ctx.Breaks.Add((ctx.PendingBreak, p)); ctx.PendingBreak = null; }
            p.P = ReadPPr(ctx, ppr);
            if (ppr?.Element(w + "rPr") != null) p.Mark = ReadRPr(ctx, ppr.Element(w + "rPr"));
            b.Paras.Add(p); cell?.Paras.Add(p);
            var state = new FieldState();
            ReadInline(ctx, pe, p, null, state);
            foreach (var (bm, start, mp, at) in ctx.PendingMarks)
            {
                if (start) { if (at < mp.Chars.Count) bm.Start = mp.Chars[at]; else bm.StartPara = mp; }
                else { if (at < mp.Chars.Count) bm.End = mp.Chars[at]; else bm.EndPara = mp; }
            }
            ctx.PendingMarks.Clear();
        }

        static bool IsMainPart(ReadCtx ctx) { return ctx.Part is MainDocumentPart; }

        sealed class FieldState { public int Depth; public bool InCode; public StringBuilder Code = new StringBuilder(); public bool Skip; }

        static void ReadInline(ReadCtx ctx, XElement parent, Para p, HyperlinkData link, FieldState fs)
        {
            foreach (var e in parent.Elements())
            {
                if (e.Name == w + "r") ReadRun(ctx, e, p, link, fs);
                else if (e.Name == w + "bookmarkStart" && IsMainPart(ctx) && !(Val(e, "name") ?? "_").StartsWith("_"))
                {
                    var bm = new BookmarkM { Name = Val(e, "name") };
                    ctx.Marks[Val(e, "id") ?? ""] = bm; ctx.M.Settings.Bookmarks.Add(bm); ctx.PendingMarks.Add((bm, true, p, p.Chars.Count));
                }
                else if (e.Name == w + "bookmarkEnd" && ctx.Marks.TryGetValue(Val(e, "id") ?? "", out var em)) { ctx.PendingMarks.Add((em, false, p, p.Chars.Count)); ctx.Marks.Remove(Val(e, "id")); }
                else if (e.Name == w + "hyperlink")
                {
                    var h = new HyperlinkData { Anchor = e.Attribute(w + "anchor")?.Value ?? "", ToolTip = e.Attribute(w + "tooltip")?.Value ?? "" };
                    var id = e.Attribute(r + "id")?.Value;
                    if (id != null) { var rel = ctx.Part.HyperlinkRelationships.FirstOrDefault(x => x.Id == id); if (rel != null) h.NavigateUri = rel.Uri.OriginalString; }
                    ReadInline(ctx, e, p, h, fs);
                }
                else if (e.Name == w + "fldSimple")
                {
                    var instr = (e.Attribute(w + "instr")?.Value ?? "").Trim();
                    var code = instr.Split(' ')[0].ToUpperInvariant();
                    // Only these four simple fields stay fields here, and any other field keeps
                    // only its result text, while DevExpress keeps every field with its code.
                    if (code == "PAGE" || code == "NUMPAGES" || code == "DATE" || code == "TIME")
                    {
                        var rpr = e.Element(w + "r")?.Element(w + "rPr");
                        p.Chars.Add(new Ch('#', ReadRPr(ctx, rpr)) { Field = instr, Link = link });
                    }
                    else ReadInline(ctx, e, p, link, fs);
                }
                else if (e.Name == w + "ins" || e.Name == w + "smartTag" || e.Name == w + "customXml" || e.Name == w + "sdt" || e.Name == w + "sdtContent") ReadInline(ctx, e.Name == w + "sdt" ? (e.Element(w + "sdtContent") ?? e) : e, p, link, fs);
            }
        }

        static void ReadRun(ReadCtx ctx, XElement run, Para p, HyperlinkData link, FieldState fs)
        {
            var f = ReadRPr(ctx, run.Element(w + "rPr"));
            foreach (var e in run.Elements())
            {
                if (e.Name == w + "fldChar")
                {
                    var t = Val(e, "fldCharType");
                    if (t == "begin") { fs.Depth++; fs.InCode = true; fs.Code.Clear(); }
                    else if (t == "separate")
                    {
                        fs.InCode = false;
                        var code = fs.Code.ToString().Trim(); var word = code.Split(' ')[0].ToUpperInvariant();
                        if (word == "PAGE" || word == "NUMPAGES") { p.Chars.Add(new Ch('#', f) { Field = code, Link = link }); fs.Skip = true; }
                    }
                    else if (t == "end") { fs.Depth = Math.Max(0, fs.Depth - 1); fs.InCode = false; fs.Skip = false; }
                    continue;
                }
                if (e.Name == w + "instrText") { fs.Code.Append(e.Value); continue; }
                if (fs.InCode || fs.Skip) continue;
                if (e.Name == w + "t") foreach (var c in e.Value) p.Chars.Add(new Ch(c, f) { Link = link });
                else if (e.Name == w + "tab") p.Chars.Add(new Ch('\t', f) { Link = link });
                else if (e.Name == w + "br" && Val(e, "type") == "column") p.Chars.Add(new Ch('\u000E', f) { Link = link });
                else if (e.Name == w + "br" || e.Name == w + "cr") p.Chars.Add(new Ch('\n', f) { Link = link });
                else if (e.Name == w + "noBreakHyphen") p.Chars.Add(new Ch('-', f));
                else if (e.Name == w + "sym") { var cs = e.Attribute(w + "char")?.Value; if (cs != null && int.TryParse(cs, NumberStyles.HexNumber, IC, out var code)) p.Chars.Add(new Ch((char)(code >= 0xF000 ? code - 0xF000 : code), f)); }
                else if (e.Name == w + "drawing" || e.Name == w + "pict" || e.Name == XName.Get("AlternateContent", "http://schemas.openxmlformats.org/markup-compatibility/2006"))
                {
                    var img = ReadDrawing(ctx, e);
                    if (img != null) p.Chars.Add(new Ch('\uFFFC', f) { Img = img, Link = link });
                }
            }
        }

        static ImgData ReadDrawing(ReadCtx ctx, XElement e)
        {
            var blip = e.Descendants(a + "blip").FirstOrDefault();
            string rid = blip?.Attribute(r + "embed")?.Value;
            if (rid == null) rid = e.Descendants().FirstOrDefault(x => x.Name.LocalName == "imagedata")?.Attribute(r + "id")?.Value;
            if (rid == null) return null;
            try
            {
                var part = ctx.Part.GetPartById(rid);
                var ms = new MemoryStream(); using (var st = part.GetStream()) st.CopyTo(ms);
                ms.Position = 0;
                ImgData d;
                using (var img = Image.FromStream(ms)) d = ImgData.FromImage(img);
                var ext = e.Descendants(wp + "extent").FirstOrDefault();
                if (ext != null && long.TryParse(ext.Attribute("cx")?.Value, out var cx) && long.TryParse(ext.Attribute("cy")?.Value, out var cy)) { d.Width = cx / 3048f; d.Height = cy / 3048f; }
                var sp = e.Descendants(pic + "spPr").FirstOrDefault();
                if (sp != null)
                {
                    d.Fill = Col(sp.Element(a + "solidFill")?.Element(a + "srgbClr")?.Attribute("val")?.Value);
                    var ln = sp.Element(a + "ln");
                    if (ln != null) { d.Line = Col(ln.Element(a + "solidFill")?.Element(a + "srgbClr")?.Attribute("val")?.Value) ?? Color.Black; if (long.TryParse(ln.Attribute("w")?.Value, out var lw)) d.LineWidth = lw / 12700f; }
                }
                var anchor = e.Descendants(wp + "anchor").FirstOrDefault();
                if (anchor != null)
                {
                    d.Floating = true;
                    d.Wrap = anchor.Element(wp + "wrapTopAndBottom") != null ? TextWrappingType.TopAndBottom : anchor.Element(wp + "wrapSquare") != null ? TextWrappingType.Square : anchor.Element(wp + "wrapTight") != null ? TextWrappingType.Tight : anchor.Element(wp + "wrapThrough") != null ? TextWrappingType.Through : Val(anchor, "behindDoc") == "1" || anchor.Attribute("behindDoc")?.Value == "1" ? TextWrappingType.BehindText : TextWrappingType.InFrontOfText;
                    var va = anchor.Element(wp + "positionV")?.Element(wp + "align")?.Value; d.VAlign = va == "top" ? ShapeVerticalAlignment.Top : va == "bottom" ? ShapeVerticalAlignment.Bottom : va == "center" ? ShapeVerticalAlignment.Center : ShapeVerticalAlignment.None;
                    if (long.TryParse(anchor.Attribute("relativeHeight")?.Value, out var rh) && rh > 0) d.Z = (int)Math.Floor((rh - 251658240) / 1024.0);
                    if (long.TryParse(anchor.Element(wp + "positionH")?.Element(wp + "posOffset")?.Value, out var ox)) d.OffsetX = ox / 3048f;
                    var al = anchor.Element(wp + "positionH")?.Element(wp + "align")?.Value; d.HAlign = al == "left" ? ShapeHorizontalAlignment.Left : al == "right" ? ShapeHorizontalAlignment.Right : al == "center" ? ShapeHorizontalAlignment.Center : ShapeHorizontalAlignment.None;
                    if (long.TryParse(anchor.Element(wp + "positionV")?.Element(wp + "posOffset")?.Value, out var oy)) d.OffsetY = oy / 3048f;
                }
                return d;
            }
            catch (Exception) { return null; }
        }

        // ------------------------------------------------------------ RTF
        public static string ToRtf(DocModel m) { return ToRtf(m, false); }

        /// <summary>RTF of the document; display = for a RichTextBox without table support: cells end with a tab, rows with a paragraph, no pictures or footers.</summary>
        [ThreadStatic] static bool marks;
        /// <summary>RTF for display with a pilcrow at each paragraph's end.</summary>
        public static string ToRtf(DocModel m, bool display, bool showMarks)
        {
            marks = display && showMarks;
            try { return ToRtf(m, display); } finally { marks = false; }
        }

        public static string ToRtf(DocModel m, bool display)
        {
            var fonts = new List<string> { m.DefaultFont };
            var colors = new List<Color> { Color.Empty };
            var body = new StringBuilder();
            Func<string, int> fi = n => { n = n ?? m.DefaultFont; int i = fonts.IndexOf(n); if (i < 0) { fonts.Add(n); i = fonts.Count - 1; } return i; };
            Func<Color, int> ci = c => { if (c.IsEmpty) return 0; int i = colors.FindIndex(x => !x.IsEmpty && x.ToArgb() == c.ToArgb()); if (i < 0) { colors.Add(c); i = colors.Count - 1; } return i; };
            var b = m.Main;
            var sec = m.Sections[0];
            body.Append("\\paperw").Append(Tw(sec.Width)).Append("\\paperh").Append(Tw(sec.Height)).Append("\\margl").Append(Tw(sec.MarginLeft)).Append("\\margr").Append(Tw(sec.MarginRight)).Append("\\margt").Append(Tw(sec.MarginTop)).Append("\\margb").Append(Tw(sec.MarginBottom));
            if (sec.Landscape) body.Append("\\landscape");
            body.Append('\n');
            if (!display && sec.Footer != null && sec.Footer.Paras.Any(p => p.Chars.Count > 0))
            {
                body.Append("{\\footer ");
                foreach (var p in sec.Footer.Paras) RtfPara(m, sec.Footer, p, body, fi, ci, false);
                body.Append("}\n");
            }
            if (!display && sec.Header != null && sec.Header.Paras.Any(p => p.Chars.Count > 0))
            {
                body.Append("{\\header ");
                foreach (var p in sec.Header.Paras) RtfPara(m, sec.Header, p, body, fi, ci, false);
                body.Append("}\n");
            }
            int i = 0;
            while (i < b.Paras.Count)
            {
                var p = b.Paras[i];
                if (p.Cell != null)
                {
                    var t = p.Cell.Row.Table;
                    if (display) RtfTableText(m, b, t, body, fi, ci); else RtfTable(m, b, t, body, fi, ci);
                    while (i < b.Paras.Count && b.Paras[i].Cell != null && b.Paras[i].Cell.Row.Table == t) i++;
                    continue;
                }
                RtfPara(m, b, p, body, fi, ci, i == b.Paras.Count - 1, false, false, display);
                i++;
                var next = i < b.Paras.Count ? m.Sections.FirstOrDefault(x => x.Start == b.Paras[i]) : null;
                if (next != null && !display && body.ToString().EndsWith("\\par\n"))
                {
                    body.Length -= "\\par\n".Length;
                    body.Append("\\sect\\sectd\\pgwsxn").Append(Tw(next.Width)).Append("\\pghsxn").Append(Tw(next.Height)).Append("\\marglsxn").Append(Tw(next.MarginLeft)).Append("\\margrsxn").Append(Tw(next.MarginRight)).Append("\\margtsxn").Append(Tw(next.MarginTop)).Append("\\margbsxn").Append(Tw(next.MarginBottom)).Append(next.Landscape ? "\\lndscpsxn" : "").Append('\n');
                }
            }
            var sb = new StringBuilder();
            sb.Append("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            for (int k = 0; k < fonts.Count; k++) sb.Append("{\\f").Append(k).Append("\\fnil ").Append(Esc(fonts[k])).Append(";}");
            sb.Append("}\n{\\colortbl ;");
            for (int k = 1; k < colors.Count; k++) sb.Append("\\red").Append(colors[k].R).Append("\\green").Append(colors[k].G).Append("\\blue").Append(colors[k].B).Append(';');
            sb.Append("}\n").Append(body).Append("}");
            return sb.ToString();
        }

        static string Esc(string s)
        {
            var sb = new StringBuilder();
            foreach (var c in s ?? "")
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\t') sb.Append("\\tab ");
                else if (c == '\n') sb.Append("\\line ");
                else if (c == '\u000E') sb.Append("\\column ");
                else if (c > 127) { sb.Append("\\u").Append((int)(short)c).Append('?'); }
                else sb.Append(c);
            }
            return sb.ToString();
        }

        static void RtfPara(DocModel m, Body b, Para p, StringBuilder sb, Func<string, int> fi, Func<Color, int> ci, bool last, bool inTable = false, bool cellEnd = false, bool display = false)
        {
            var pf = m.ResolvePara(p);
            sb.Append("\\pard");
            if (inTable) sb.Append("\\intbl");
            switch (pf.Alignment) { case ParagraphAlignment.Center: sb.Append("\\qc"); break; case ParagraphAlignment.Right: sb.Append("\\qr"); break; case ParagraphAlignment.Justify: case ParagraphAlignment.Distribute: sb.Append("\\qj"); break; default: sb.Append("\\ql"); break; }
            float fl = (pf.FirstLineIndent ?? 0) * (pf.FirstLineIndentType == ParagraphFirstLineIndent.Hanging ? -1 : pf.FirstLineIndentType == ParagraphFirstLineIndent.Indented ? 1 : 0);
            float maxI = Math.Max(0, m.Sections[0].Width - m.Sections[0].MarginLeft - m.Sections[0].MarginRight - 300);
            Func<float, float> cl = v => Math.Abs(v) > maxI ? 0 : v;
            sb.Append("\\li").Append(Tw(cl(pf.LeftIndent ?? 0))).Append("\\ri").Append(Tw(cl(pf.RightIndent ?? 0))).Append("\\fi").Append(Tw(cl(fl)));
            sb.Append("\\sb").Append(Tw(pf.SpacingBefore ?? 0)).Append("\\sa").Append(Tw(pf.SpacingAfter ?? 0));
            if (pf.LineSpacingType == ParagraphLineSpacing.Multiple || pf.LineSpacingType == ParagraphLineSpacing.Double || pf.LineSpacingType == ParagraphLineSpacing.Sesquialteral)
            {
                float mult = pf.LineSpacingType == ParagraphLineSpacing.Double ? 2 : pf.LineSpacingType == ParagraphLineSpacing.Sesquialteral ? 1.5f : (pf.LineSpacingMultiplier ?? 1);
                sb.Append("\\sl").Append((int)(240 * mult)).Append("\\slmult1");
            }
            sb.Append(' ');
            string label = m.ListLabel(b, p);
            if (label != null) { var lf = m.Resolve(p.P.List.Abstract.Levels[Math.Max(0, Math.Min(8, p.P.ListLevel))].CharM, p); if (lf.Font == "Symbol") { lf.Font = m.Resolve(p.Mark, p).Font; if (label == "\u00B7") label = "\u2022"; } sb.Append('{').Append(RtfFmt(lf, fi, ci)).Append(' ').Append(Esc(label)).Append("\\tab}"); }
            int i = 0;
            while (i < p.Chars.Count)
            {
                var ch = p.Chars[i];
                var f = m.Resolve(ch.F, p);
                if (ch.Img != null && display) { i++; continue; }
                if (ch.Img != null)
                {
                    sb.Append("{\\pict\\pngblip\\picwgoal").Append(Tw(ch.Img.Width)).Append("\\pichgoal").Append(Tw(ch.Img.Height)).Append(' ');
                    foreach (var by in ch.Img.Png) sb.Append(by.ToString("x2"));
                    sb.Append("}");
                    i++; continue;
                }
                if (ch.Field != null) { sb.Append("{\\field{\\*\\fldinst ").Append(Esc(ch.Field)).Append("}{\\fldrslt {").Append(RtfFmt(f, fi, ci)).Append(" 1}}}"); i++; continue; }
                var run = new StringBuilder();
                while (i < p.Chars.Count && p.Chars[i].F == ch.F && p.Chars[i].Img == null && p.Chars[i].Field == null) { run.Append(p.Chars[i].C); i++; }
                sb.Append('{').Append(RtfFmt(f, fi, ci)).Append(' ').Append(Esc(run.ToString())).Append('}');
            }
            if (p.Chars.Count == 0) { var mf = m.Resolve(p.Mark, p); sb.Append(RtfFmt(mf, fi, ci)).Append(' '); }
            if (marks && display && !last) sb.Append("\\u182?");
            if (cellEnd) sb.Append("\\cell\n");
            else if (!last) sb.Append("\\par\n");
        }

        static string RtfFmt(DocModel.RunFmt f, Func<string, int> fi, Func<Color, int> ci)
        {
            var sb = new StringBuilder();
            // 1 pt at least, as Measure draws it: the box (Mono's RichTextBox) fails on a smaller size and lays out no
            // document it shows after that
            sb.Append("\\f").Append(fi(f.Font)).Append("\\fs").Append(Math.Max(2, (int)Math.Round(f.Size * 2)));
            if (f.Bold) sb.Append("\\b"); if (f.Italic) sb.Append("\\i"); if (f.Underline) sb.Append("\\ul"); if (f.Strike) sb.Append("\\strike");
            if (f.Super) sb.Append("\\super"); else if (f.Sub) sb.Append("\\sub");
            int c = ci(f.Fore); if (c > 0) sb.Append("\\cf").Append(c);
            if (!f.Back.IsEmpty && f.Back.A > 0) sb.Append("\\highlight").Append(ci(f.Back)).Append("\\cb").Append(ci(f.Back));
            return sb.ToString();
        }

        static void RtfTableText(DocModel m, Body b, TableM t, StringBuilder sb, Func<string, int> fi, Func<Color, int> ci)
        {
            foreach (var row in t.Rows)
                foreach (var cell in row.Cells)
                    for (int k = 0; k < cell.Paras.Count; k++)
                    {
                        RtfPara(m, b, cell.Paras[k], sb, fi, ci, true, false, false, true);
                        // the tab between cells ends the cell's last run: Mono's RichTextBox puts a run that follows
                        // a one-character run (a tab on its own) into the run before that, and draws the split text over itself
                        bool tab = k == cell.Paras.Count - 1 && cell != row.Cells.Last();
                        if (tab && sb[sb.Length - 1] == '}') sb.Insert(sb.Length - 1, "\\tab").Append('\n');
                        else sb.Append(k < cell.Paras.Count - 1 ? "\\line\n" : tab ? "\\tab\n" : "\\par\n");
                    }
        }

        static void RtfTable(DocModel m, Body b, TableM t, StringBuilder sb, Func<string, int> fi, Func<Color, int> ci)
        {
            int cols = Math.Max(1, t.ColumnCount);
            var widths = TableWidths(m, b, t);
            foreach (var row in t.Rows)
            {
                sb.Append("\\trowd\\trgaph").Append(Tw(t.LeftPadding));
                if (t.Alignment == TableRowAlignment.Center) sb.Append("\\trqc"); else if (t.Alignment == TableRowAlignment.Right) sb.Append("\\trqr");
                if (row.Height > 0 && row.HeightType != HeightType.Auto) sb.Append("\\trrh").Append(row.HeightType == HeightType.Exact ? "-" : "").Append(Tw(row.Height));
                float x = 0; int col = 0;
                foreach (var cell in row.Cells)
                {
                    bool f1 = row == t.Rows[0], fl = row == t.Rows.Last(), c1 = col == 0, cl = cell == row.Cells.Last();
                    if (cell.VMerge == 1) sb.Append("\\clvmgf"); else if (cell.VMerge == 2) sb.Append("\\clvmrg");
                    sb.Append(cell.VAlign == TableCellVerticalAlignment.Center ? "\\clvertalc" : cell.VAlign == TableCellVerticalAlignment.Bottom ? "\\clvertalb" : "\\clvertalt");
                    string[] names = { "\\clbrdrl", "\\clbrdrt", "\\clbrdrr", "\\clbrdrb" };
                    for (int k = 0; k < 4; k++)
                    {
                        var bm = cell.EffBorder(k, f1, fl, c1, cl);
                        if (bm.Style == BorderLineStyle.None || bm.Style == BorderLineStyle.Nil) continue;
                        sb.Append(names[k]).Append(bm.Style == BorderLineStyle.Dashed ? "\\brdrdash" : bm.Style == BorderLineStyle.Dotted ? "\\brdrdot" : bm.Style == BorderLineStyle.Double ? "\\brdrdb" : "\\brdrs").Append("\\brdrw").Append((int)Math.Max(1, bm.Width * 20));
                        int bc = ci(bm.Color); if (bc > 0) sb.Append("\\brdrcf").Append(bc);
                    }
                    if (!cell.BackColor.IsEmpty) sb.Append("\\clcbpat").Append(ci(cell.BackColor));
                    for (int k = col; k < Math.Min(cols, col + cell.ColSpan); k++) x += widths[k];
                    col += cell.ColSpan;
                    sb.Append("\\cellx").Append(Tw(x));
                }
                sb.Append('\n');
                foreach (var cell in row.Cells)
                {
                    for (int k = 0; k < cell.Paras.Count; k++)
                    {
                        var p = cell.Paras[k];
                        RtfPara(m, b, p, sb, fi, ci, false, true, k == cell.Paras.Count - 1);
                    }
                }
                sb.Append("\\row\n");
            }
            sb.Append("{\\*\\dxtableend}\\pard ");
        }

        /// <summary>Reads RTF (text, character and paragraph formatting, tables, pictures, fields, footers).</summary>
        public static DocModel FromRtf(string rtf)
        {
            var rd = new RtfReader(rtf);
            return rd.Read();
        }

        sealed class RtfReader
        {
            readonly string s; int i;
            readonly DocModel m = new DocModel();
            readonly Dictionary<int, string> fonts = new Dictionary<int, string>();
            readonly List<Color> colors = new List<Color>();
            sealed class St { public CharFmt F = new CharFmt(); public string Dest; public bool Skip; public int Uc = 1; public St Clone() { return new St { F = F.Clone(), Dest = Dest, Skip = Skip, Uc = Uc }; } }
            Stack<St> stack = new Stack<St>(); St cur = new St();
            Body body; Para para; ParaFmt pf = new ParaFmt();
            // tables
            TableM table; RowM row; List<float> cellx = new List<float>(); List<int> vm = new List<int>(); List<Color> cellBack = new List<Color>(); bool intbl; int cellIndex;
            StringBuilder pict; float picw, pich; StringBuilder fldinst; bool inFieldResult; int fieldDepth = -1; string pendingField;

            public RtfReader(string rtf) { s = rtf; body = m.Main; body.Paras.Clear(); para = NewPara(); }

            Para NewPara() { var p = new Para { P = pf.Clone() }; body.Paras.Add(p); return p; }

            public DocModel Read()
            {
                while (i < s.Length)
                {
                    char c = s[i];
                    if (c == '{') { stack.Push(cur); cur = cur.Clone(); i++; }
                    else if (c == '}') { EndGroup(); i++; }
                    else if (c == '\\') ControlWord();
                    else if (c == '\r' || c == '\n') i++;
                    else { Text(c.ToString()); i++; }
                }
                if (body.Paras.Count == 0 || body.Paras.Last().Cell != null) body.Paras.Add(new Para());
                if (m.Main.Paras.Count == 0) m.Main.Paras.Add(new Para());
                SetSpans();
                return m;
            }

            void EndGroup()
            {
                var ended = cur;
                if (ended.Dest == "fonttbl") FlushFont();
                if (ended.Dest == "pict" && pict != null && (stack.Count == 0 || stack.Peek().Dest != "pict"))
                {
                    try
                    {
                        var hex = pict.ToString(); var bytes = new byte[hex.Length / 2];
                        for (int k = 0; k < bytes.Length; k++) bytes[k] = Convert.ToByte(hex.Substring(k * 2, 2), 16);
                        using (var img = Image.FromStream(new MemoryStream(bytes)))
                        {
                            var d = ImgData.FromImage(img);
                            if (picw > 0 && pich > 0) { d.Width = picw; d.Height = pich; }
                            if (para == null) { if (intbl) EnsureCell(); else { table = null; para = NewPara(); } }
                            para.Chars.Add(new Ch('\uFFFC', cur.F) { Img = d });
                        }
                    }
                    catch (Exception) { }
                    pict = null;
                }
                if (ended.Dest == "fldinst" && (stack.Count == 0 || stack.Peek().Dest != "fldinst")) pendingField = fldinst?.ToString().Trim();
                if (ended.Dest == "fldrslt" && (stack.Count == 0 || stack.Peek().Dest != "fldrslt")) inFieldResult = false;
                if ((ended.Dest == "footer" || ended.Dest == "header") && (stack.Count == 0 || stack.Peek().Dest != ended.Dest))
                {
                    var sec = m.Sections[0];
                    var hb = body; if (ended.Dest == "footer") sec.Footer = hb; else sec.Header = hb;
                    body = m.Main; para = body.Paras.Count > 0 ? body.Paras.Last() : NewPara();
                }
                cur = stack.Count > 0 ? stack.Pop() : new St();
            }

            void Text(string t)
            {
                if (cur.Skip) return;
                if (cur.Dest == "fonttbl") { fontName.Append(t); return; }
                if (cur.Dest == "colortbl") { foreach (var ch in t) if (ch == ';') { colors.Add(colors.Count == 0 && red == 0 && green == 0 && blue == 0 && !colorSet ? Color.Empty : Color.FromArgb(red, green, blue)); red = green = blue = 0; colorSet = false; } return; }
                if (cur.Dest == "pict") { foreach (var c in t) if (Uri.IsHexDigit(c)) pict?.Append(c); return; }
                if (cur.Dest == "fldinst") { fldinst?.Append(t); return; }
                if (cur.Dest == "fldrslt" && pendingField != null)
                {
                    var w0 = pendingField.Split(' ')[0].ToUpperInvariant();
                    if (para == null) { if (intbl) EnsureCell(); else { table = null; para = NewPara(); } }
                    if (w0 == "PAGE" || w0 == "NUMPAGES") { if (!inFieldResult) { para.Chars.Add(new Ch('#', cur.F) { Field = pendingField }); inFieldResult = true; } return; }
                }
                if (cur.Dest != null && cur.Dest != "fldrslt" && cur.Dest != "footer" && cur.Dest != "header" && cur.Dest != "field") return;
                if (para == null) { if (intbl) EnsureCell(); else { table = null; para = NewPara(); } }
                foreach (var c in t) para.Chars.Add(new Ch(c, cur.F));
            }
            readonly StringBuilder fontName = new StringBuilder(); int fontNum; int red, green, blue; bool colorSet;

            void ControlWord()
            {
                i++;
                if (i >= s.Length) return;
                char c = s[i];
                if (!char.IsLetter(c))
                {
                    i++;
                    if (c == '\\' || c == '{' || c == '}') Text(c.ToString());
                    else if (c == '*') cur.Skip = cur.Skip || false;
                    else if (c == '~') Text("\u00A0");
                    else if (c == '-') { }
                    else if (c == '_') Text("-");
                    else if (c == '\'') { if (i + 2 <= s.Length) { var hx = s.Substring(i, 2); i += 2; try { Text(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(hx, 16) })); } catch (Exception) { } } }
                    else if (c == '\r' || c == '\n') Break();
                    if (c == '*') { starred = true; }
                    return;
                }
                int st = i;
                while (i < s.Length && char.IsLetter(s[i])) i++;
                string word = s.Substring(st, i - st);
                int? num = null;
                int ns = i;
                if (i < s.Length && (s[i] == '-' || char.IsDigit(s[i]))) { i++; while (i < s.Length && char.IsDigit(s[i])) i++; num = int.Parse(s.Substring(ns, i - ns), IC); }
                if (i < s.Length && s[i] == ' ') i++;
                bool wasStar = starred; starred = false;
                Word(word, num, wasStar);
            }
            bool starred;

            void Word(string word, int? num, bool star)
            {
                int n = num ?? 1;
                var f = cur.F;
                switch (word)
                {
                    case "fonttbl": cur.Dest = "fonttbl"; return;
                    case "colortbl": cur.Dest = "colortbl"; colors.Clear(); red = green = blue = 0; return;
                    // The RTF style sheet and list tables are skipped here, so styles and list
                    // numbering are lost, unlike the DevExpress RTF importer, which reads them.
                    case "stylesheet": case "info": case "listtable": case "listoverridetable": case "xmlnstbl": case "generator": case "rsidtbl": case "themedata": case "colorschememapping": case "latentstyles": case "datastore": case "pgdsctbl": case "mmathPr":
                        cur.Skip = true; return;
                    case "footer": case "footerr": case "footerf": case "header": case "headerr": case "headerf":
                        if (word.StartsWith("footer") && word != "footerf" || word.StartsWith("header") && word != "headerf")
                        {
                            cur.Dest = word.StartsWith("footer") ? "footer" : "header";
                            body = new Body(m); body.Paras.Clear(); para = NewPara();
                        }
                        else cur.Skip = true;
                        return;
                    case "pict": cur.Dest = "pict"; pict = new StringBuilder(); picw = pich = 0; return;
                    case "picwgoal": picw = n / 4.8f; return;
                    case "pichgoal": pich = n / 4.8f; return;
                    case "field": cur.Dest = "field"; pendingField = null; return;
                    case "fldinst": cur.Dest = "fldinst"; fldinst = new StringBuilder(); return;
                    case "fldrslt": cur.Dest = "fldrslt"; inFieldResult = false; return;
                    case "shppict": return;
                    case "dxtableend": table = null; row = null; cur.Skip = true; return;
                    case "nonshppict": cur.Skip = true; return;
                    case "bin": cur.Skip = true; return;
                }
                if (star && cur.Dest != "pict") { cur.Skip = true; return; }
                if (cur.Dest == "fonttbl")
                {
                    if (word == "f") { FlushFont(); fontNum = n; }
                    return;
                }
                if (cur.Dest == "colortbl")
                {
                    if (word == "red") red = n; else if (word == "green") green = n; else if (word == "blue") blue = n;
                    colorSet = true;
                    return;
                }
                switch (word)
                {
                    case "par": Break(); break;
                    case "line": Text("\n"); break;
                    case "tab": Text("\t"); break;
                    case "page": pf.PageBreakBefore = true; break;
                    case "pard": pf = new ParaFmt(); intbl = false; if (para != null && para.Chars.Count == 0) para.P = pf.Clone(); break;
                    case "plain": cur.F = new CharFmt(); break;
                    case "b": f.Bold = n != 0; break;
                    case "i": f.Italic = n != 0; break;
                    case "ul": f.Underline = n != 0; break;
                    case "ulnone": f.Underline = false; break;
                    case "strike": f.Strikeout = n != 0; break;
                    case "super": f.Superscript = true; break;
                    case "sub": f.Subscript = true; break;
                    case "nosupersub": f.Superscript = f.Subscript = null; break;
                    case "v": f.Hidden = n != 0; break;
                    case "fs": f.FontSize = n / 2f; break;
                    case "f": f.FontName = fonts.TryGetValue(n, out var fn) ? fn : null; break;
                    case "cf": f.ForeColor = n > 0 && n < colors.Count ? colors[n] : (Color?)null; break;
                    case "highlight": case "cb": case "chcbpat": f.BackColor = n > 0 && n < colors.Count ? colors[n] : (Color?)null; break;
                    case "u": Text(((char)(n < 0 ? n + 65536 : n)).ToString()); SkipChars(cur.Uc); break;
                    case "uc": cur.Uc = n; break;
                    case "ql": pf.Alignment = ParagraphAlignment.Left; if (para != null) para.P.Alignment = pf.Alignment; break;
                    case "qc": pf.Alignment = ParagraphAlignment.Center; if (para != null) para.P.Alignment = pf.Alignment; break;
                    case "qr": pf.Alignment = ParagraphAlignment.Right; if (para != null) para.P.Alignment = pf.Alignment; break;
                    case "qj": pf.Alignment = ParagraphAlignment.Justify; if (para != null) para.P.Alignment = pf.Alignment; break;
                    case "li": pf.LeftIndent = n / 4.8f; if (para != null) para.P.LeftIndent = pf.LeftIndent; break;
                    case "ri": pf.RightIndent = n / 4.8f; if (para != null) para.P.RightIndent = pf.RightIndent; break;
                    case "fi": pf.FirstLineIndent = Math.Abs(n) / 4.8f; pf.FirstLineIndentType = n < 0 ? ParagraphFirstLineIndent.Hanging : n > 0 ? ParagraphFirstLineIndent.Indented : ParagraphFirstLineIndent.None; if (para != null) para.P.FirstLineIndent = pf.FirstLineIndent; if (para != null) para.P.FirstLineIndentType = pf.FirstLineIndentType; break;
                    case "sb": pf.SpacingBefore = n / 4.8f; if (para != null) para.P.SpacingBefore = pf.SpacingBefore; break;
                    case "sa": pf.SpacingAfter = n / 4.8f; if (para != null) para.P.SpacingAfter = pf.SpacingAfter; break;
                    case "sl": if (n > 0) { pf.LineSpacingType = ParagraphLineSpacing.Multiple; pf.LineSpacingMultiplier = n / 240f; if (para != null) para.P.LineSpacingType = pf.LineSpacingType; if (para != null) para.P.LineSpacingMultiplier = pf.LineSpacingMultiplier; } break;
                    case "sect":
                        {
                            Break();
                            var last = m.Sections.Last(); var ns = last.CopySetup(); ns.Start = para; ns.Footer = last.Footer; ns.Header = last.Header; ns.FooterLinked = ns.HeaderLinked = true;
                            m.Sections.Add(ns); break;
                        }
                    case "pgwsxn": m.Sections.Last().PageWidth = n / 4.8f; break;
                    case "pghsxn": m.Sections.Last().PageHeight = n / 4.8f; break;
                    case "marglsxn": m.Sections.Last().MarginLeft = n / 4.8f; break;
                    case "margrsxn": m.Sections.Last().MarginRight = n / 4.8f; break;
                    case "margtsxn": m.Sections.Last().MarginTop = n / 4.8f; break;
                    case "margbsxn": m.Sections.Last().MarginBottom = n / 4.8f; break;
                    case "lndscpsxn": m.Sections.Last().Landscape = true; break;
                    case "paperw": m.Sections[0].PageWidth = n / 4.8f; break;
                    case "paperh": m.Sections[0].PageHeight = n / 4.8f; break;
                    case "margl": m.Sections[0].MarginLeft = n / 4.8f; break;
                    case "margr": m.Sections[0].MarginRight = n / 4.8f; break;
                    case "margt": m.Sections[0].MarginTop = n / 4.8f; break;
                    case "margb": m.Sections[0].MarginBottom = n / 4.8f; break;
                    case "landscape": m.Sections[0].Landscape = true; break;
                    case "trowd": if (tableBreak) table = null; tableBreak = false; pendingRowEnd = false; cellx.Clear(); vm.Clear(); cellBack.Clear(); cellBorders.Clear(); pendingBorders = NoBorders(); borderIdx = -1; pendingBack = Color.Empty; pendingVm = 0; if (table == null) table = new TableM(); row = null; rowHeight = 0; rowExact = false; rowAlign = TableRowAlignment.Left; break;
                    case "trrh": rowHeight = Math.Abs(n) / 4.8f; rowExact = n < 0; break;
                    case "trqc": rowAlign = TableRowAlignment.Center; break;
                    case "trqr": rowAlign = TableRowAlignment.Right; break;
                    case "clvmgf": pendingVm = 1; break;
                    case "clvmrg": pendingVm = 2; break;
                    case "clcbpat": pendingBack = n > 0 && n < colors.Count ? colors[n] : Color.Empty; break;
                    case "cellx": cellx.Add(n / 4.8f); vm.Add(pendingVm); cellBack.Add(pendingBack); cellBorders.Add(pendingBorders); pendingVm = 0; pendingBack = Color.Empty; pendingBorders = NoBorders(); borderIdx = -1; break;
                    case "clbrdrl": borderIdx = 0; pendingBorders[0] = new BorderM(); break;
                    case "clbrdrt": borderIdx = 1; pendingBorders[1] = new BorderM(); break;
                    case "clbrdrr": borderIdx = 2; pendingBorders[2] = new BorderM(); break;
                    case "clbrdrb": borderIdx = 3; pendingBorders[3] = new BorderM(); break;
                    case "brdrnone": case "brdrnil": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.None; break;
                    case "brdrs": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.Single; break;
                    case "brdrth": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.Thick; break;
                    case "brdrdb": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.Double; break;
                    case "brdrdot": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.Dotted; break;
                    case "brdrdash": if (borderIdx >= 0) pendingBorders[borderIdx].Style = BorderLineStyle.Dashed; break;
                    case "brdrw": if (borderIdx >= 0) pendingBorders[borderIdx].Width = n / 20f; break;
                    case "brdrcf": if (borderIdx >= 0 && n > 0 && n < colors.Count) pendingBorders[borderIdx].Color = colors[n]; break;
                    case "intbl": intbl = true; EnsureCell(); break;
                    case "cell": EnsureCell(); cellIndex++; para = null; break;
                    case "row": EndRow(); break;
                }
            }
            float rowHeight; bool rowExact; TableRowAlignment rowAlign; int pendingVm; Color pendingBack;
            readonly Dictionary<CellM, float> rightEdge = new Dictionary<CellM, float>();

            /// <summary>A cell whose edges take in several column edges of its table spans those columns.</summary>
            void SetSpans()
            {
                foreach (var t in m.Main.Tables())
                {
                    var edges = t.Rows.SelectMany(r => r.Cells).Where(c => rightEdge.ContainsKey(c)).Select(c => (float)Math.Round(rightEdge[c])).Distinct().OrderBy(x => x).ToList();
                    foreach (var r in t.Rows)
                    {
                        float left = 0;
                        foreach (var c in r.Cells)
                        {
                            if (!rightEdge.TryGetValue(c, out var right)) continue;
                            right = (float)Math.Round(right);
                            c.ColSpan = Math.Max(1, edges.Count(e => e > left + 0.5f && e <= right + 0.5f));
                            left = right;
                        }
                    }
                }
            }
            readonly List<BorderM[]> cellBorders = new List<BorderM[]>(); BorderM[] pendingBorders = NoBorders(); int borderIdx = -1;
            static BorderM[] NoBorders() { return new[] { new BorderM { Style = BorderLineStyle.None }, new BorderM { Style = BorderLineStyle.None }, new BorderM { Style = BorderLineStyle.None }, new BorderM { Style = BorderLineStyle.None } }; }

            void SkipChars(int count)
            {
                for (int k = 0; k < count && i < s.Length; k++)
                {
                    if (s[i] == '\\') { if (i + 1 < s.Length && s[i + 1] == '\'') i += 4; else { i++; while (i < s.Length && char.IsLetter(s[i])) i++; if (i < s.Length && s[i] == ' ') i++; } }
                    else if (s[i] == '{' || s[i] == '}') break;
                    else i++;
                }
            }

            void FlushFont()
            {
                var name = fontName.ToString().Trim().TrimEnd(';').Trim();
                if (name.Length > 0) fonts[fontNum] = name;
                fontName.Clear();
            }

            void EnsureCell()
            {
                if (cur.Dest == "footer" || cur.Dest == "header") return;
                if (table == null) table = new TableM();
                if (row == null) { row = new RowM { Table = table, Height = rowHeight, HeightType = rowHeight > 0 ? (rowExact ? HeightType.Exact : HeightType.AtLeast) : HeightType.Auto }; table.Rows.Add(row); cellIndex = 0; table.Alignment = rowAlign; foreach (var bm in table.Borders) bm.Style = BorderLineStyle.None; }
                while (row.Cells.Count <= cellIndex)
                {
                    int k = row.Cells.Count;
                    float wdt = k < cellx.Count ? cellx[k] - (k > 0 ? cellx[k - 1] : 0) : 0;
                    var cell = new CellM { Row = row, PreferredWidth = wdt, PreferredWidthType = wdt > 0 ? WidthType.Fixed : WidthType.Auto, VMerge = k < vm.Count ? vm[k] : 0, BackColor = k < cellBack.Count ? cellBack[k] : Color.Empty };
                    if (k < cellx.Count) rightEdge[cell] = cellx[k];
                    cell.Borders = k < cellBorders.Count ? cellBorders[k] : NoBorders();
                    row.Cells.Add(cell);
                }
                var c = row.Cells[cellIndex];
                if (para == null || para.Cell != c)
                {
                    if (para != null && para.Cell == null && para.Chars.Count == 0 && body.Paras.Last() == para) { body.Paras.Remove(para); }
                    para = new Para { Cell = c, P = pf.Clone() }; c.Paras.Add(para); body.Paras.Add(para);
                }
            }

            void EndRow()
            {
                row = null; cellIndex = 0;
                para = null;
                // a table ends when the next paragraph is not in a table
                pendingRowEnd = true;
            }
            bool pendingRowEnd, tableBreak;

            void Break()
            {
                if (cur.Dest == "fonttbl" || cur.Dest == "colortbl") return;
                if (intbl && (cur.Dest == null || cur.Dest == "fldrslt")) { EnsureCell(); var c = para.Cell; para = new Para { Cell = c, P = pf.Clone() }; c.Paras.Add(para); body.Paras.Add(para); return; }
                if (para == null || para.Cell != null) { table = null; para = NewPara(); }
                para.Mark = cur.F;
                para = NewPara();
            }
        }


        // ------------------------------------------------------------ HTML
        public static string ToHtml(DocModel m)
        {
            var sb = new StringBuilder("<!DOCTYPE html>\n<html><head><meta charset=\"utf-8\"></head><body>\n");
            var b = m.Main; int i = 0;
            while (i < b.Paras.Count)
            {
                var p = b.Paras[i];
                if (p.Cell != null)
                {
                    var t = p.Cell.Row.Table;
                    sb.Append("<table style=\"border-collapse:collapse\">");
                    foreach (var row in t.Rows)
                    {
                        sb.Append("<tr>");
                        foreach (var c in row.Cells)
                        {
                            if (c.VMerge == 2) continue;
                            sb.Append("<td").Append(c.ColSpan > 1 ? " colspan=\"" + c.ColSpan + "\"" : "").Append(" style=\"border:1px solid #888;").Append(c.BackColor.IsEmpty ? "" : "background:#" + Hex(c.BackColor) + ";").Append("\">");
                            foreach (var cp in c.Paras) HtmlPara(m, cp, sb);
                            sb.Append("</td>");
                        }
                        sb.Append("</tr>\n");
                    }
                    sb.Append("</table>\n");
                    while (i < b.Paras.Count && b.Paras[i].Cell != null && b.Paras[i].Cell.Row.Table == t) i++;
                    continue;
                }
                HtmlPara(m, p, sb); i++;
            }
            return sb.Append("</body></html>").ToString();
        }

        static void HtmlPara(DocModel m, Para p, StringBuilder sb)
        {
            var pf = m.ResolvePara(p);
            sb.Append("<p style=\"margin:0;text-align:").Append(pf.Alignment == ParagraphAlignment.Center ? "center" : pf.Alignment == ParagraphAlignment.Right ? "right" : pf.Alignment == ParagraphAlignment.Justify ? "justify" : "left").Append("\">");
            int i = 0;
            while (i < p.Chars.Count)
            {
                var ch = p.Chars[i];
                if (ch.Img != null) { sb.Append("<img src=\"data:image/png;base64,").Append(Convert.ToBase64String(ch.Img.Png)).Append("\" width=\"").Append((int)(ch.Img.Width * 96 / 300)).Append("\">"); i++; continue; }
                var f = m.Resolve(ch.F, p);
                var run = new StringBuilder();
                while (i < p.Chars.Count && p.Chars[i].F == ch.F && p.Chars[i].Img == null) { run.Append(p.Chars[i].Field != null ? "1" : p.Chars[i].C.ToString()); i++; }
                sb.Append("<span style=\"font-family:'").Append(f.Font).Append("';font-size:").Append(f.Size.ToString(IC)).Append("pt;color:#").Append(Hex(f.Fore)).Append(f.Bold ? ";font-weight:bold" : "").Append(f.Italic ? ";font-style:italic" : "").Append(f.Underline ? ";text-decoration:underline" : "").Append("\">")
                  .Append(System.Net.WebUtility.HtmlEncode(run.ToString()).Replace("\n", "<br>").Replace("\t", "&emsp;")).Append("</span>");
            }
            if (p.Chars.Count == 0) sb.Append("&nbsp;");
            sb.Append("</p>\n");
        }
    }
}
