// Stands in for DevExpress.XtraRichEdit (the document model behind RichEditDocumentServer / RichEditControl).
// A document is a list of paragraphs; each paragraph is a list of characters carrying their formatting.
// Table cells own runs of those paragraphs. Positions count every character plus one per paragraph mark.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;

namespace DevExpress.XtraRichEdit.API.Native
{
    /// <summary>
    /// Holds a rich-text document in memory as plain lists. A Body keeps its Para objects in
    /// reading order, each holding Ch objects that carry a CharFmt reference; table paragraphs are
    /// also listed in their CellM, which links up through RowM to TableM. Edits go through Body,
    /// which finds a position by walking the paragraphs (one slot per character plus one per mark),
    /// updates the flat list and, for table paragraphs, the cell's list, and then calls
    /// DocModel.Changed. DocModel raises Version on each change and fires ContentChanged at once,
    /// or a single time when EndUpdate brings UpdateLevel back to zero. Formatting is stored
    /// sparsely and resolved on demand by layering the paragraph style chain, the character style
    /// chain and the direct values over the defaults.
    /// </summary>
    internal sealed class CharFmt
    {
        public string FontName; public float? FontSize; public bool? Bold, Italic, Underline, Strikeout, Hidden;
        public Color? ForeColor, BackColor; public string Style; public bool? Superscript, Subscript; public float? Spacing; // Spacing: extra space after each character, document units
        public static readonly CharFmt Empty = new CharFmt();
        public CharFmt Clone() { return (CharFmt)MemberwiseClone(); }
    }

    internal sealed class ParaFmt
    {
        public ParagraphAlignment? Alignment; public float? LeftIndent, RightIndent, FirstLineIndent, SpacingBefore, SpacingAfter;
        public ParagraphFirstLineIndent? FirstLineIndentType; public ParagraphLineSpacing? LineSpacingType; public float? LineSpacing, LineSpacingMultiplier;
        public string Style; public NumberingList List; public int ListLevel; public Color? BackColor; public bool? PageBreakBefore, KeepLinesTogether;
        public bool? SuppressLineNumbers, RightToLeft;
        public ParaFmt Clone() { return (ParaFmt)MemberwiseClone(); }
    }

    /// <summary>Picture data held by an image character (inline) or a floating shape anchor.</summary>
    internal sealed class ImgData
    {
        public byte[] Png; public float Width, Height; // document units (1/300 inch)
        public bool Floating; public float OffsetX, OffsetY; public string Name = "Picture";
        public TextWrappingType Wrap = TextWrappingType.InLineWithText; public ShapeHorizontalAlignment HAlign = ShapeHorizontalAlignment.None;
        public ShapeVerticalAlignment VAlign = ShapeVerticalAlignment.None; public Color? Fill, Line; public float LineWidth; public int Z; // LineWidth in points; Z: stacking order
        public static ImgData FromImage(Image img)
        {
            var d = new ImgData();
            using (var ms = new MemoryStream()) { img.Save(ms, System.Drawing.Imaging.ImageFormat.Png); d.Png = ms.ToArray(); }
            float dx = img.HorizontalResolution > 1 ? img.HorizontalResolution : 96f, dy = img.VerticalResolution > 1 ? img.VerticalResolution : 96f;
            d.Width = img.Width * 300f / dx; d.Height = img.Height * 300f / dy;
            return d;
        }
        public Image ToImage() { return Image.FromStream(new MemoryStream(Png)); }
    }

    internal sealed class Ch
    {
        public char C; public CharFmt F; public ImgData Img; public string Field; public HyperlinkData Link;
        public Ch(char c, CharFmt f) { C = c; F = f; }
        public Ch Copy() { return new Ch(C, F) { Img = Img, Field = Field, Link = Link }; }
    }

    internal sealed class HyperlinkData { public string NavigateUri = "", ToolTip = "", Anchor = ""; }

    internal sealed class Para
    {
        public List<Ch> Chars = new List<Ch>();
        public ParaFmt P = new ParaFmt();
        public CharFmt Mark = CharFmt.Empty;
        public CellM Cell;
        public string Text { get { var sb = new StringBuilder(); foreach (var c in Chars) sb.Append(c.C); return sb.ToString(); } }
    }

    internal sealed class BorderM { public BorderLineStyle Style = BorderLineStyle.Single; public Color Color = Color.Black; public float Width = 0.5f; public BorderM Clone() { return (BorderM)MemberwiseClone(); } }

    internal sealed class TableM
    {
        public List<RowM> Rows = new List<RowM>();
        public float PreferredWidth; public WidthType PreferredWidthType = WidthType.Auto;
        public TableRowAlignment Alignment = TableRowAlignment.Left; public Color BackColor = Color.Empty;
        public AutoFitBehaviorType AutoFit = AutoFitBehaviorType.AutoFitToContents;
        public float LeftPadding = 0.08f * 300, RightPadding = 0.08f * 300, TopPadding, BottomPadding;
        public BorderM[] Borders = { new BorderM(), new BorderM(), new BorderM(), new BorderM(), new BorderM(), new BorderM() }; // L T R B InsideH InsideV
        public string Style;
        public bool LookFirstRow = true, LookLastRow, LookFirstColumn = true, LookLastColumn, LookBandedRows = true, LookBandedColumns; // table style options
        public int ColumnCount { get { int n = 0; foreach (var r in Rows) n = Math.Max(n, r.Cells.Sum(c => c.ColSpan)); return n; } }
    }

    internal sealed class RowM
    {
        public TableM Table; public List<CellM> Cells = new List<CellM>();
        public float Height; public HeightType HeightType = HeightType.Auto; public bool Header;
    }

    internal sealed class CellM
    {
        public RowM Row; public List<Para> Paras = new List<Para>();
        public float PreferredWidth; public WidthType PreferredWidthType = WidthType.Auto;
        public float Height; public HeightType HeightType = HeightType.Auto;
        public TableCellVerticalAlignment VAlign = TableCellVerticalAlignment.Top;
        public Color BackColor = Color.Empty;
        public BorderM[] Borders; // L T R B; null = table's
        public int ColSpan = 1; public int VMerge; // 0 none, 1 restart, 2 continue
        public float? LeftPadding, RightPadding, TopPadding, BottomPadding;
        public BorderM Border(int i) { if (Borders == null) { Borders = new BorderM[4]; var t = Row.Table.Borders; for (int k = 0; k < 4; k++) Borders[k] = t[k].Clone(); } return Borders[i]; }
        public BorderM EffBorder(int i, bool firstRow, bool lastRow, bool firstCol, bool lastCol)
        {
            if (Borders != null) return Borders[i];
            var t = Row.Table.Borders;
            switch (i) { case 0: return firstCol ? t[0] : t[5]; case 2: return lastCol ? t[2] : t[5]; case 1: return firstRow ? t[1] : t[4]; default: return lastRow ? t[3] : t[4]; }
        }
    }

    /// <summary>The text store of one document or of a header/footer.</summary>
    internal sealed class Body
    {
        public List<Para> Paras = new List<Para>();
        public DocModel Owner;
        public Body(DocModel owner) { Owner = owner; Paras.Add(new Para()); }

        public int Length { get { int n = 0; foreach (var p in Paras) n += p.Chars.Count + 1; return n; } }
        public int ParaStart(int index) { int n = 0; for (int i = 0; i < index; i++) n += Paras[i].Chars.Count + 1; return n; }
        public int ParaStart(Para p) { int n = 0; foreach (var q in Paras) { if (q == p) return n; n += q.Chars.Count + 1; } return n; }

        /// <summary>Finds the paragraph and offset of a position (offset == Chars.Count is the paragraph mark).</summary>
        public void Locate(int pos, out int pi, out int off)
        {
            if (pos < 0) pos = 0;
            int n = 0;
            for (int i = 0; i < Paras.Count; i++)
            {
                int len = Paras[i].Chars.Count;
                if (pos <= n + len) { pi = i; off = pos - n; return; }
                n += len + 1;
            }
            pi = Paras.Count - 1; off = Paras[pi].Chars.Count;
        }

        public List<TableM> Tables()
        {
            var list = new List<TableM>();
            foreach (var p in Paras) if (p.Cell != null && (list.Count == 0 || list[list.Count - 1] != p.Cell.Row.Table)) { if (!list.Contains(p.Cell.Row.Table)) list.Add(p.Cell.Row.Table); }
            return list;
        }

        public static bool IsBreak(char c) { return c == '\r' || c == '\n'; }

        /// <summary>Inserts text; CR, LF and CRLF start new paragraphs. Returns the inserted range [start, end).</summary>
        public int Insert(int pos, string text, CharFmt fmt = null)
        {
            Locate(pos, out int pi, out int off);
            var para = Paras[pi];
            if (fmt == null) fmt = off > 0 ? para.Chars[off - 1].F : (off < para.Chars.Count ? para.Chars[off].F : para.Mark);
            int count = 0;
            for (int i = 0; i < text.Length; i++)
            {
                char c = text[i];
                if (IsBreak(c))
                {
                    if (c == '\r' && i + 1 < text.Length && text[i + 1] == '\n') i++;
                    var np = new Para { P = para.P.Clone(), Mark = para.Mark, Cell = para.Cell };
                    np.Chars.AddRange(para.Chars.Skip(off));
                    para.Chars.RemoveRange(off, para.Chars.Count - off);
                    para.Mark = fmt;
                    Paras.Insert(pi + 1, np);
                    if (para.Cell != null) para.Cell.Paras.Insert(para.Cell.Paras.IndexOf(para) + 1, np);
                    pi++; para = np; off = 0;
                }
                else
                {
                    para.Chars.Insert(off++, new Ch(c == '\v' ? '\n' : c, fmt));
                }
                count++;
            }
            Owner?.Changed();
            return count;
        }

        public void InsertSpecial(int pos, Ch ch)
        {
            Locate(pos, out int pi, out int off);
            var para = Paras[pi];
            if (ch.F == null) ch.F = off > 0 ? para.Chars[off - 1].F : para.Mark;
            para.Chars.Insert(off, ch);
            Owner?.Changed();
        }

        /// <summary>Deletes [start, start+len). A deleted paragraph mark joins its paragraph with the next one;
        /// a table goes when the range covers it whole, otherwise only its cells' text goes. The last mark stays.</summary>
        public void Delete(int start, int len)
        {
            if (len <= 0) return;
            int total = Length;
            int end = Math.Min(start + len, total - 1);
            if (start <= 0 && end >= total - 1) { Clear(); return; }
            if (end <= start) return;
            // whole tables inside the range
            var starts = new Dictionary<Para, int>(); int pos = 0;
            foreach (var p in Paras) { starts[p] = pos; pos += p.Chars.Count + 1; }
            foreach (var t in Tables())
            {
                var tp = Paras.Where(p => p.Cell != null && p.Cell.Row.Table == t).ToList();
                int ts = starts[tp[0]], te = starts[tp.Last()] + tp.Last().Chars.Count + 1;
                if (ts >= start && te <= end) { foreach (var p in tp) { Paras.Remove(p); } t.Rows.Clear(); end -= te - ts; }
            }
            if (Paras.Count == 0) Paras.Add(new Para());
            // text and marks, from the last paragraph back
            pos = 0; var spans = new List<(Para p, int from, int to, bool mark)>();
            foreach (var p in Paras)
            {
                int cs = pos, ce = pos + p.Chars.Count;
                int a0 = Math.Max(start, cs), b0 = Math.Min(end, ce);
                bool mark = ce >= start && ce < end;
                if (b0 > a0 || mark) spans.Add((p, Math.Max(0, a0 - cs), Math.Max(0, b0 - cs), mark));
                pos = ce + 1;
            }
            for (int k = spans.Count - 1; k >= 0; k--)
            {
                var (p, f, t2, mark) = spans[k];
                if (t2 > f) p.Chars.RemoveRange(f, t2 - f);
                if (!mark) continue;
                int i = Paras.IndexOf(p);
                if (i < 0 || i + 1 >= Paras.Count) continue;
                var next = Paras[i + 1];
                if (p.Cell != null) { if (next.Cell == p.Cell) { p.Chars.AddRange(next.Chars); p.Mark = next.Mark; RemovePara(i + 1); } continue; }
                if (next.Cell == null) { p.Chars.AddRange(next.Chars); p.Mark = next.Mark; RemovePara(i + 1); }
                else if (p.Chars.Count == 0) RemovePara(i);
            }
            Owner?.Changed();
        }

        void RemovePara(int i)
        {
            var p = Paras[i];
            if (p.Cell != null) p.Cell.Paras.Remove(p);
            Paras.RemoveAt(i);
        }

        public void Clear()
        {
            Paras.Clear(); Paras.Add(new Para());
            if (Owner != null && Owner.Main == this && Owner.Sections.Count > 1) Owner.Sections.RemoveRange(1, Owner.Sections.Count - 1);
            Owner?.Changed();
        }

        public string GetText(int start, int len)
        {
            var sb = new StringBuilder();
            int pos = 0;
            foreach (var p in Paras)
            {
                foreach (var c in p.Chars) { if (pos >= start && pos < start + len) sb.Append(c.Img != null ? ' ' : c.C); pos++; }
                if (pos >= start && pos < start + len) sb.Append("\r\n");
                pos++;
            }
            return sb.ToString();
        }

        public IEnumerable<(Para p, int idx)> Walk(int start, int len)
        {
            int pos = 0;
            foreach (var p in Paras.ToList())
            {
                int plen = p.Chars.Count + 1;
                if (pos + plen > start && pos < start + len)
                {
                    for (int i = 0; i <= p.Chars.Count; i++)
                    {
                        int q = pos + i;
                        if (q >= start && q < start + len) yield return (p, i);
                    }
                }
                pos += plen;
                if (pos >= start + len) yield break;
            }
        }

        public IEnumerable<Para> ParasIn(int start, int len)
        {
            int pos = 0;
            foreach (var p in Paras.ToList())
            {
                int plen = p.Chars.Count + 1;
                if (pos + plen > start && pos <= start + Math.Max(len - 1, 0)) yield return p;
                pos += plen;
            }
        }

        /// <summary>Creates an empty table of rows x cols before the paragraph at pos (splitting it when pos is inside its text).</summary>
        public TableM CreateTable(int pos, int rows, int cols)
        {
            Locate(pos, out int pi, out int off);
            var para = Paras[pi];
            if (para.Cell != null)
            {
                // no nested tables: put the new table after the table holding pos
                var t0 = para.Cell.Row.Table;
                var lastPara = t0.Rows.Last().Cells.Last().Paras.Last();
                pi = Paras.IndexOf(lastPara) + 1;
                if (pi >= Paras.Count) Paras.Add(new Para());
                off = 0; para = Paras[pi];
            }
            if (off > 0)
            {
                Insert(ParaStart(pi) + off, "\r\n");
                pi++;
            }
            var t = new TableM();
            var insertAt = pi;
            for (int r = 0; r < rows; r++)
            {
                var row = new RowM { Table = t };
                t.Rows.Add(row);
                for (int c = 0; c < Math.Max(cols, 1); c++)
                {
                    var cell = new CellM { Row = row };
                    var p = new Para { Cell = cell, P = new ParaFmt(), Mark = para.Mark };
                    cell.Paras.Add(p);
                    row.Cells.Add(cell);
                    Paras.Insert(insertAt++, p);
                }
            }
            Owner?.Changed();
            return t;
        }

        public RowM InsertRow(TableM t, int index, bool after)
        {
            var src = t.Rows[index];
            var row = new RowM { Table = t, Height = src.Height, HeightType = src.HeightType };
            foreach (var c in src.Cells)
            {
                var cell = new CellM { Row = row, PreferredWidth = c.PreferredWidth, PreferredWidthType = c.PreferredWidthType, VAlign = c.VAlign, BackColor = c.BackColor, ColSpan = c.ColSpan, Height = c.Height, HeightType = c.HeightType };
                if (c.Borders != null) cell.Borders = c.Borders.Select(b => b.Clone()).ToArray();
                var srcMark = c.Paras[0];
                cell.Paras.Add(new Para { Cell = cell, P = srcMark.P.Clone(), Mark = srcMark.Mark });
                row.Cells.Add(cell);
            }
            int at;
            if (after) at = Paras.IndexOf(src.Cells.Last().Paras.Last()) + 1;
            else at = Paras.IndexOf(src.Cells[0].Paras[0]);
            foreach (var c in row.Cells) Paras.Insert(at++, c.Paras[0]);
            t.Rows.Insert(after ? index + 1 : index, row);
            Owner?.Changed();
            return row;
        }

        public CellM AppendCell(RowM row)
        {
            var src = row.Cells.Last();
            var cell = new CellM { Row = row, PreferredWidthType = src.PreferredWidthType, VAlign = src.VAlign, Height = src.Height, HeightType = src.HeightType };
            cell.Paras.Add(new Para { Cell = cell, P = src.Paras[0].P.Clone(), Mark = src.Paras[0].Mark });
            int at = Paras.IndexOf(src.Paras.Last()) + 1;
            Paras.Insert(at, cell.Paras[0]);
            row.Cells.Add(cell);
            Owner?.Changed();
            return cell;
        }

        public void InsertCell(RowM row, int index, bool after)
        {
            var src = row.Cells[index];
            var cell = new CellM { Row = row, PreferredWidthType = src.PreferredWidthType, VAlign = src.VAlign, PreferredWidth = src.PreferredWidth };
            cell.Paras.Add(new Para { Cell = cell, P = src.Paras[0].P.Clone(), Mark = src.Paras[0].Mark });
            int at = after ? Paras.IndexOf(src.Paras.Last()) + 1 : Paras.IndexOf(src.Paras[0]);
            Paras.Insert(at, cell.Paras[0]);
            row.Cells.Insert(after ? index + 1 : index, cell);
            Owner?.Changed();
        }

        public void DeleteRow(RowM row)
        {
            foreach (var c in row.Cells) foreach (var p in c.Paras) Paras.Remove(p);
            row.Table.Rows.Remove(row);
            if (Paras.Count == 0) Paras.Add(new Para());
            Owner?.Changed();
        }

        public void DeleteCell(CellM cell)
        {
            foreach (var p in cell.Paras) Paras.Remove(p);
            cell.Row.Cells.Remove(cell);
            if (cell.Row.Cells.Count == 0) cell.Row.Table.Rows.Remove(cell.Row);
            if (Paras.Count == 0) Paras.Add(new Para());
            Owner?.Changed();
        }

        public void DeleteTable(TableM t)
        {
            foreach (var r in t.Rows.ToList()) foreach (var c in r.Cells) foreach (var p in c.Paras) Paras.Remove(p);
            t.Rows.Clear();
            if (Paras.Count == 0) Paras.Add(new Para());
            Owner?.Changed();
        }

        /// <summary>Splits a table before the given row: the rows from there on become a table of their own,
        /// with an empty paragraph between the two.</summary>
        public void SplitTable(TableM t, int rowIndex)
        {
            if (rowIndex <= 0 || rowIndex >= t.Rows.Count) return;
            var nt = new TableM { PreferredWidth = t.PreferredWidth, PreferredWidthType = t.PreferredWidthType, Alignment = t.Alignment, BackColor = t.BackColor, AutoFit = t.AutoFit, Borders = t.Borders.Select(x => x.Clone()).ToArray(), LeftPadding = t.LeftPadding, RightPadding = t.RightPadding, TopPadding = t.TopPadding, BottomPadding = t.BottomPadding, Style = t.Style,
                LookFirstRow = t.LookFirstRow, LookLastRow = t.LookLastRow, LookFirstColumn = t.LookFirstColumn, LookLastColumn = t.LookLastColumn, LookBandedRows = t.LookBandedRows, LookBandedColumns = t.LookBandedColumns };
            foreach (var r in t.Rows.Skip(rowIndex).ToList()) { t.Rows.Remove(r); r.Table = nt; nt.Rows.Add(r); }
            var first = nt.Rows[0].Cells[0].Paras[0];
            Paras.Insert(Paras.IndexOf(first), new Para { Mark = first.Mark });
            Owner?.Changed();
        }

        /// <summary>Merges cells from (r1,c1) to (r2,c2): text moves to the first cell, spans are set.</summary>
        public void Merge(CellM a, CellM b)
        {
            var t = a.Row.Table;
            int r1 = t.Rows.IndexOf(a.Row), r2 = t.Rows.IndexOf(b.Row);
            int c1 = a.Row.Cells.IndexOf(a), c2 = b.Row.Cells.IndexOf(b);
            if (r1 > r2) { var x = r1; r1 = r2; r2 = x; }
            if (c1 > c2) { var x = c1; c1 = c2; c2 = x; }
            for (int r = r1; r <= r2; r++)
            {
                var row = t.Rows[r];
                var first = row.Cells[c1];
                for (int c = c2; c > c1; c--)
                {
                    if (c >= row.Cells.Count) continue;
                    var cell = row.Cells[c];
                    MoveContent(cell, first);
                    first.ColSpan += cell.ColSpan;
                    if (first.PreferredWidthType == cell.PreferredWidthType) first.PreferredWidth += cell.PreferredWidth;
                    foreach (var p in cell.Paras) Paras.Remove(p);
                    row.Cells.RemoveAt(c);
                }
                if (r2 > r1) first.VMerge = r == r1 ? 1 : 2;
                if (r > r1) MoveContent(first, t.Rows[r1].Cells[c1]);
            }
            Owner?.Changed();
        }

        void MoveContent(CellM from, CellM to)
        {
            bool hasText = from.Paras.Any(p => p.Chars.Count > 0);
            if (!hasText) return;
            var keep = from.Paras.Where(p => true).ToList();
            var last = to.Paras.Last();
            int at = Paras.IndexOf(last) + 1;
            foreach (var p in keep)
            {
                Paras.Remove(p);
                p.Cell = to;
                Paras.Insert(at++, p);
                to.Paras.Add(p);
            }
            from.Paras.Clear();
            var np = new Para { Cell = from };
            from.Paras.Add(np);
            int at2 = -1;
            // place the new empty paragraph where the cell stood: before the next cell of its row, else after previous
            var row = from.Row; int ci = row.Cells.IndexOf(from);
            if (ci > 0) at2 = Paras.IndexOf(row.Cells[ci - 1].Paras.Last()) + 1;
            else if (ci + 1 < row.Cells.Count) at2 = Paras.IndexOf(row.Cells[ci + 1].Paras[0]);
            else { int ri = row.Table.Rows.IndexOf(row); at2 = ri > 0 ? Paras.IndexOf(row.Table.Rows[ri - 1].Cells.Last().Paras.Last()) + 1 : Paras.IndexOf(to.Paras[0]); }
            Paras.Insert(Math.Max(0, at2), np);
        }

        /// <summary>Copies another body's paragraphs (with tables) before the paragraph at pos.</summary>
        public void InsertBody(int pos, Body src)
        {
            Locate(pos, out int pi, out int off);
            if (off > 0) { Insert(ParaStart(pi) + off, "\r\n"); pi++; }
            var map = new Dictionary<object, object>();
            var copies = new List<Para>();
            int n = src.Paras.Count;
            // the final empty paragraph of the source is dropped when it is empty
            if (n > 1 && src.Paras[n - 1].Chars.Count == 0 && src.Paras[n - 1].Cell == null) n--;
            for (int i = 0; i < n; i++)
            {
                var sp = src.Paras[i];
                var np = new Para { P = sp.P.Clone(), Mark = sp.Mark };
                np.Chars.AddRange(sp.Chars.Select(c => c.Copy()));
                if (sp.Cell != null)
                {
                    var sc = sp.Cell; var sr = sc.Row; var st = sr.Table;
                    if (!map.TryGetValue(st, out object tt)) { var t = CloneTable(st); map[st] = t; tt = t; }
                    if (!map.TryGetValue(sr, out object rr)) { var r = new RowM { Table = (TableM)tt, Height = sr.Height, HeightType = sr.HeightType, Header = sr.Header }; ((TableM)tt).Rows.Add(r); map[sr] = r; rr = r; }
                    if (!map.TryGetValue(sc, out object cc)) { var c = CloneCell(sc, (RowM)rr); ((RowM)rr).Cells.Add(c); map[sc] = c; cc = c; }
                    np.Cell = (CellM)cc; np.Cell.Paras.Add(np);
                }
                copies.Add(np);
            }
            Paras.InsertRange(pi, copies);
            Owner?.Changed();
        }

        static TableM CloneTable(TableM s)
        {
            return new TableM { PreferredWidth = s.PreferredWidth, PreferredWidthType = s.PreferredWidthType, Alignment = s.Alignment, BackColor = s.BackColor, AutoFit = s.AutoFit, LeftPadding = s.LeftPadding, RightPadding = s.RightPadding, TopPadding = s.TopPadding, BottomPadding = s.BottomPadding, Borders = s.Borders.Select(b => b.Clone()).ToArray(), Style = s.Style };
        }
        static CellM CloneCell(CellM s, RowM r)
        {
            return new CellM { Row = r, PreferredWidth = s.PreferredWidth, PreferredWidthType = s.PreferredWidthType, Height = s.Height, HeightType = s.HeightType, VAlign = s.VAlign, BackColor = s.BackColor, Borders = s.Borders?.Select(b => b.Clone()).ToArray(), ColSpan = s.ColSpan, VMerge = s.VMerge, LeftPadding = s.LeftPadding, RightPadding = s.RightPadding, TopPadding = s.TopPadding, BottomPadding = s.BottomPadding };
        }
    }

    internal sealed class StyleM
    {
        public string Name; public bool IsParagraph; public StyleM Parent; public CharFmt C = new CharFmt(); public ParaFmt P = new ParaFmt();
        public bool Builtin;
    }

    /// <summary>Document-wide settings: page colour, hyphenation, odd/even headers, properties, bookmarks.</summary>
    internal sealed class DocSettings
    {
        public Color PageColor = Color.Empty; public bool AutoHyphenation, EvenAndOddHeaders;
        public string Title = "", Subject = "", Author = "", Keywords = "", Description = "";
        public List<BookmarkM> Bookmarks = new List<BookmarkM>();
    }

    /// <summary>A named range: from the character Start (or the mark of StartPara when null) up to, not
    /// including, the character End (or the mark of EndPara when null).</summary>
    internal sealed class BookmarkM { public string Name; public Ch Start, End; public Para StartPara, EndPara; }

    internal sealed class SectionM
    {
        public float PageWidth = 8.5f * 300, PageHeight = 11f * 300; public bool Landscape; public DevExpress.Drawing.Printing.DXPaperKind PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Letter;
        public float MarginLeft = 300, MarginRight = 300, MarginTop = 300, MarginBottom = 300, HeaderOffset = 150, FooterOffset = 150;
        public Body Header, Footer, FirstHeader, FirstFooter; public bool DifferentFirstPage; public bool FooterLinked, HeaderLinked;
        public Para Start; // first paragraph of a section after the first (it begins on a new page)
        public SectionStartType StartType = SectionStartType.NextPage; public int Columns = 1;
        public int LineNumbering, LineNumberingStep = 1; // 0 none, 1 continuous, 2 restart each page, 3 restart each section
        public SectionM CopySetup() { return new SectionM { PageWidth = PageWidth, PageHeight = PageHeight, Landscape = Landscape, PaperKind = PaperKind, MarginLeft = MarginLeft, MarginRight = MarginRight, MarginTop = MarginTop, MarginBottom = MarginBottom, HeaderOffset = HeaderOffset, FooterOffset = FooterOffset, Columns = Columns, LineNumbering = LineNumbering, LineNumberingStep = LineNumberingStep }; }
        public float Width => Landscape ? Math.Max(PageWidth, PageHeight) : Math.Min(PageWidth, PageHeight);
        public float Height => Landscape ? Math.Min(PageWidth, PageHeight) : Math.Max(PageWidth, PageHeight);
    }

    /// <summary>The whole document: main body, sections, styles, lists.</summary>
    internal sealed class DocModel
    {
        public Body Main;
        public List<SectionM> Sections = new List<SectionM>();
        public List<StyleM> Styles = new List<StyleM>();
        public List<AbstractNumberingList> AbstractLists = new List<AbstractNumberingList>();
        public List<NumberingList> Lists = new List<NumberingList>();
        public DocSettings Settings = new DocSettings();
        public string DefaultFont = "Calibri"; public float DefaultSize = 11f;
        public int Version;
        public DevExpress.Office.DocumentUnit Unit = DevExpress.Office.DocumentUnit.Document;
        public event EventHandler ContentChanged;
        public int UpdateLevel; bool pending;

        public DocModel()
        {
            Main = new Body(this);
            Sections.Add(new SectionM());
            AddBuiltinStyles();
        }

        public void AddBuiltinStyles()
        {
            Styles.Add(new StyleM { Name = "Normal", IsParagraph = true, Builtin = true });
            Styles.Add(new StyleM { Name = "Default Paragraph Font", IsParagraph = false, Builtin = true });
            Styles.Add(new StyleM { Name = "Hyperlink", IsParagraph = false, Builtin = true, C = new CharFmt { ForeColor = Color.Blue, Underline = true } });
        }

        public StyleM FindStyle(string name, bool para)
        {
            if (name == null) return null;
            return Styles.FirstOrDefault(s => s.IsParagraph == para && string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        public void Changed()
        {
            Version++;
            if (UpdateLevel > 0) { pending = true; return; }
            ContentChanged?.Invoke(this, EventArgs.Empty);
        }
        public void BeginUpdate() { UpdateLevel++; }
        public void EndUpdate() { if (UpdateLevel > 0) UpdateLevel--; if (UpdateLevel == 0 && pending) { pending = false; ContentChanged?.Invoke(this, EventArgs.Empty); } }

        public void Reset()
        {
            Main = new Body(this); Sections.Clear(); Sections.Add(new SectionM()); Styles.Clear(); AddBuiltinStyles(); Settings = new DocSettings();
            AbstractLists.Clear(); Lists.Clear(); Changed();
        }

        /// <summary>Takes over everything of another model (used after loading a file).</summary>
        public void Assign(DocModel m)
        {
            Main = m.Main; Main.Owner = this; Sections = m.Sections; Styles = m.Styles; AbstractLists = m.AbstractLists; Lists = m.Lists; Settings = m.Settings;
            foreach (var s in Sections) { if (s.Footer != null) s.Footer.Owner = this; if (s.Header != null) s.Header.Owner = this; }
            Changed();
        }

        /// <summary>Adds the styles and lists of a pasted document that this one lacks.</summary>
        public void MergeStyles(DocModel other)
        {
            foreach (var s in other.Styles) if (FindStyle(s.Name, s.IsParagraph) == null) Styles.Add(s);
            foreach (var a in other.AbstractLists) if (!AbstractLists.Contains(a)) { a.Index = AbstractLists.Count; AbstractLists.Add(a); }
            foreach (var l in other.Lists) if (!Lists.Contains(l)) { l.Index = Lists.Count; Lists.Add(l); }
        }

        // ---- effective formatting ----
        public sealed class RunFmt { public string Font; public float Size; public bool Bold, Italic, Underline, Strike; public Color Fore, Back; public bool Super, Sub; public float Spacing; }

        public RunFmt Resolve(CharFmt f, Para p)
        {
            var r = new RunFmt { Font = DefaultFont, Size = DefaultSize, Fore = Color.Black, Back = Color.Empty };
            // paragraph style chain, then character style chain, then direct
            var chain = new List<CharFmt>();
            for (var s = FindStyle(p?.P.Style, true); s != null && chain.Count < 20; s = s.Parent) chain.Insert(0, s.C);
            var cs = new List<CharFmt>();
            for (var s = FindStyle(f?.Style, false); s != null && cs.Count < 20; s = s.Parent) cs.Insert(0, s.C);
            chain.AddRange(cs);
            if (f != null) chain.Add(f);
            foreach (var c in chain)
            {
                if (c.FontName != null) r.Font = c.FontName; if (c.FontSize.HasValue) r.Size = c.FontSize.Value;
                if (c.Bold.HasValue) r.Bold = c.Bold.Value; if (c.Italic.HasValue) r.Italic = c.Italic.Value;
                if (c.Underline.HasValue) r.Underline = c.Underline.Value; if (c.Strikeout.HasValue) r.Strike = c.Strikeout.Value;
                if (c.ForeColor.HasValue && !c.ForeColor.Value.IsEmpty) r.Fore = c.ForeColor.Value; if (c.BackColor.HasValue) r.Back = c.BackColor.Value;
                if (c.Superscript.HasValue) r.Super = c.Superscript.Value; if (c.Subscript.HasValue) r.Sub = c.Subscript.Value; if (c.Spacing.HasValue) r.Spacing = c.Spacing.Value;
            }
            return r;
        }

        public ParaFmt ResolvePara(Para p)
        {
            var r = new ParaFmt { Alignment = ParagraphAlignment.Left, LeftIndent = 0, RightIndent = 0, FirstLineIndent = 0, FirstLineIndentType = ParagraphFirstLineIndent.None, SpacingBefore = 0, SpacingAfter = 0, LineSpacingType = ParagraphLineSpacing.Single, LineSpacingMultiplier = 1f };
            var chain = new List<ParaFmt>();
            for (var s = FindStyle(p.P.Style, true); s != null && chain.Count < 20; s = s.Parent) chain.Insert(0, s.P);
            if (p.P.List != null) { var lvl = p.P.List.Abstract.Levels[Math.Max(0, Math.Min(8, p.P.ListLevel))]; chain.Add(lvl.ParagraphPropertiesM); }
            chain.Add(p.P);
            foreach (var c in chain) Overlay(r, c);
            return r;
        }

        public static void Overlay(ParaFmt r, ParaFmt c)
        {
            if (c.Alignment.HasValue) r.Alignment = c.Alignment; if (c.LeftIndent.HasValue) r.LeftIndent = c.LeftIndent; if (c.RightIndent.HasValue) r.RightIndent = c.RightIndent;
            if (c.FirstLineIndent.HasValue) r.FirstLineIndent = c.FirstLineIndent; if (c.FirstLineIndentType.HasValue) r.FirstLineIndentType = c.FirstLineIndentType;
            if (c.SpacingBefore.HasValue) r.SpacingBefore = c.SpacingBefore; if (c.SpacingAfter.HasValue) r.SpacingAfter = c.SpacingAfter;
            if (c.LineSpacingType.HasValue) r.LineSpacingType = c.LineSpacingType; if (c.LineSpacing.HasValue) r.LineSpacing = c.LineSpacing;
            if (c.LineSpacingMultiplier.HasValue) r.LineSpacingMultiplier = c.LineSpacingMultiplier; if (c.BackColor.HasValue) r.BackColor = c.BackColor;
            if (c.PageBreakBefore.HasValue) r.PageBreakBefore = c.PageBreakBefore;
        }

        /// <summary>The bullet or number text shown before a list paragraph.</summary>
        public string ListLabel(Body body, Para p)
        {
            var list = p.P.List; if (list == null) return null;
            var lvl = list.Abstract.Levels[Math.Max(0, Math.Min(8, p.P.ListLevel))];
            if (list.Abstract.NumberingType == NumberingType.Bullet) return lvl.DisplayFormatString ?? "\u2022";
            int n = lvl.Start;
            foreach (var q in body.Paras) { if (q == p) break; if (q.P.List == list && q.P.ListLevel == p.P.ListLevel) n++; }
            string num = lvl.NumberingFormat == NumberingFormat.LowerLetter ? ((char)('a' + (n - 1) % 26)).ToString()
                : lvl.NumberingFormat == NumberingFormat.UpperLetter ? ((char)('A' + (n - 1) % 26)).ToString()
                : lvl.NumberingFormat == NumberingFormat.LowerRoman ? Roman(n).ToLowerInvariant()
                : lvl.NumberingFormat == NumberingFormat.UpperRoman ? Roman(n) : n.ToString();
            try { return string.Format(lvl.DisplayFormatString ?? "{0}.", num); } catch (FormatException) { return num + "."; }
        }

        static string Roman(int n)
        {
            var v = new[] { 1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1 }; var s = new[] { "M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I" };
            var sb = new StringBuilder(); for (int i = 0; i < v.Length; i++) while (n >= v[i]) { sb.Append(s[i]); n -= v[i]; }
            return sb.ToString();
        }
    }
}
