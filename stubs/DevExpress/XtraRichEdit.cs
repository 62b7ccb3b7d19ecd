// Stands in for DevExpress.XtraRichEdit: RichEditDocumentServer (documents without a window) and RichEditControl
// (a RichTextBox showing the document as formatted text, editable where not ReadOnly), with loading/saving
// (.docx via DocumentFormat.OpenXml, RTF, HTML, text), PDF export (PDFsharp) and printing (System.Drawing.Printing).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraRichEdit.API.Native;
using DevExpress.XtraRichEdit.Internal;

namespace DevExpress.XtraRichEdit
{
    /// <summary>
    /// The server and the control each wrap a DocHost, which owns the document model, its Document
    /// wrapper and the modified flag, and passes load, save and PDF calls to Serialization and
    /// Painter. The control keeps its RichTextBox and the model in step both ways. A model change
    /// schedules RefreshView, which rewrites the box as RTF and puts the selection back by document
    /// position. Typing is compared with the text last shown, and only the changed span is deleted
    /// and reinserted in the model, with the syncing flag set so the change does not come back as a
    /// refresh. Box indexes and model positions are translated through a cached map that skips the
    /// picture and field placeholders the box does not show.
    /// </summary>
    public enum DocumentFormat { Undefined = 0, PlainText = 1, Rtf = 2, Html = 3, OpenXml = 4, Mht = 5, WordML = 6, OpenDocument = 7, ePub = 8, Doc = 9, FlatOpc = 10 }
    public enum RichEditRulerVisibility { Auto = 0, Visible = 1, Hidden = 2 }
    public enum RichEditScrollbarVisibility { Auto = 0, Visible = 1, Hidden = 2 }
    public enum RichEditTableGridLinesVisibility { Auto = 0, Visible = 1, Hidden = 2 }
    public enum RichEditViewType { Simple = 0, Draft = 1, PrintLayout = 2, ReadingLayout = 3 }
    /// <summary>Paragraph alignment codes as the table helpers pass them (1 left, 2 right, 3 centre, 4 justify).</summary>
    public enum RichEditAlignment { Left = 1, Right = 2, Center = 3, Justify = 4 }
    /// <summary>Indent codes passed with RichEditAlignment (0 keeps the paragraph's indent).</summary>
    public enum RichEditParagraphLineSpacing { Single = 0 }

    /// <summary>
    /// Visibility is only stored here and no ruler is ever drawn, whereas the DevExpress control
    /// shows or hides its rulers by it.
    /// </summary>
    public class RulerOptions { public RichEditRulerVisibility Visibility { get; set; } = RichEditRulerVisibility.Auto; }
    public class ScrollbarOptions { internal Action Changed; RichEditScrollbarVisibility v; public RichEditScrollbarVisibility Visibility { get => v; set { v = value; Changed?.Invoke(); } } }
    /// <summary>
    /// GridLines is only stored here, whereas DevExpress shows or hides the grid lines of
    /// borderless tables by it.
    /// </summary>
    public class TableOptions { public RichEditTableGridLinesVisibility GridLines { get; set; } = RichEditTableGridLinesVisibility.Auto; }
    /// <summary>
    /// Nothing in this stub sets or reads these names, because loading and saving use
    /// DocHost.FileName; DevExpress keeps CurrentFileName set to the file last loaded or saved.
    /// </summary>
    public class DocumentSaveOptions { public string CurrentFileName { get; set; } = ""; public DocumentFormat CurrentFormat { get; set; } = DocumentFormat.OpenXml; public string DefaultFileName { get; set; } = "Document"; public DocumentFormat DefaultFormat { get; set; } = DocumentFormat.OpenXml; }
    public class RichEditControlOptions
    {
        public RulerOptions HorizontalRuler { get; } = new RulerOptions();
        public RulerOptions VerticalRuler { get; } = new RulerOptions();
        public ScrollbarOptions HorizontalScrollbar { get; } = new ScrollbarOptions();
        public ScrollbarOptions VerticalScrollbar { get; } = new ScrollbarOptions();
        public TableOptions TableOptions { get; } = new TableOptions();
        public DocumentSaveOptions DocumentSaveOptions { get; } = new DocumentSaveOptions();
    }

    public class RichEditView
    {
        internal Action<float> ZoomChanged; float zoom = 1f;
        public float ZoomFactor { get => zoom; set { zoom = Math.Max(0.1f, value); ZoomChanged?.Invoke(zoom); } }
        /// <summary>
        /// Setting the type only records it and the box looks the same in every view, whereas
        /// DevExpress lays the document out differently for each view type.
        /// </summary>
        public RichEditViewType Type { get; internal set; }
    }

    public class RichEditAppearance
    {
        public DevExpress.Utils.AppearanceObject Text { get; } = new DevExpress.Utils.AppearanceObject();
    }

    /// <summary>Shared by the server and the control: a document model and what is done with it as a whole.</summary>
    internal sealed class DocHost
    {
        public readonly DocModel Model = new DocModel();
        public readonly Document Doc;
        public bool Modified;
        public string FileName = "";
        public DocHost() { Doc = new Document(Model); Model.ContentChanged += (s, e) => Modified = true; }

        public bool Load(string fileName, DocumentFormat format)
        {
            Model.Assign(Serialization.Load(fileName, format == DocumentFormat.Undefined ? Serialization.FormatOf(Serialization.LocalPath(fileName)) : format));
            FileName = fileName; Modified = false; return true;
        }
        public bool Load(Stream stream, DocumentFormat format) { Model.Assign(Serialization.Load(stream, format)); Modified = false; return true; }
        public void Save(string fileName, DocumentFormat format) { Serialization.Save(Model, fileName, format); FileName = fileName; Modified = false; }
        public void Save(Stream stream, DocumentFormat format) { Serialization.Save(Model, stream, format); Modified = false; }
        public void Pdf(string fileName) { using (var fs = new FileStream(Serialization.LocalPath(fileName), FileMode.Create, FileAccess.Write)) Painter.ExportPdf(Model, fs); }
        public void Pdf(Stream stream) { Painter.ExportPdf(Model, stream); }
    }

    /// <summary>A document processor without a window.</summary>
    public class RichEditDocumentServer : IDisposable
    {
        internal readonly DocHost H = new DocHost();
        public RichEditDocumentServer() { }
        public Document Document => H.Doc;
        public bool Modified { get => H.Modified; set => H.Modified = value; }
        public DevExpress.Office.DocumentUnit Unit { get => H.Model.Unit; set => H.Model.Unit = value; }
        public string Text { get => H.Doc.Text; set => H.Doc.Text = value; }
        public string RtfText { get => H.Doc.RtfText; set => H.Doc.RtfText = value; }
        public string HtmlText { get => H.Doc.HtmlText; set => H.Doc.HtmlText = value; }
        public byte[] OpenXmlBytes { get => H.Doc.OpenXmlBytes; set => H.Doc.OpenXmlBytes = value; }
        public DocumentLayout DocumentLayout => new DocumentLayout(H.Model);
        public bool LoadDocument(string fileName) { return H.Load(fileName, DocumentFormat.Undefined); }
        public bool LoadDocument(string fileName, DocumentFormat documentFormat) { return H.Load(fileName, documentFormat); }
        public bool LoadDocument(Stream stream, DocumentFormat documentFormat) { return H.Load(stream, documentFormat); }
        public bool LoadDocument(byte[] buffer, DocumentFormat documentFormat) { return H.Load(new MemoryStream(buffer), documentFormat); }
        public void SaveDocument(string fileName, DocumentFormat documentFormat) { H.Save(fileName, documentFormat); }
        public void SaveDocument(Stream stream, DocumentFormat documentFormat) { H.Save(stream, documentFormat); }
        public void ExportToPdf(string fileName) { H.Pdf(fileName); }
        public void ExportToPdf(Stream stream) { H.Pdf(stream); }
        public bool CreateNewDocument() { H.Model.Reset(); H.Modified = false; return true; }
        /// <summary>
        /// The flag is ignored and this stub has no DocumentClosing event; when the flag is true,
        /// DevExpress raises DocumentClosing before the new document is created.
        /// </summary>
        public bool CreateNewDocument(bool raiseDocumentClosing) { return CreateNewDocument(); }
        public void BeginUpdate() { H.Model.BeginUpdate(); }
        public void EndUpdate() { H.Model.EndUpdate(); }
        public void Print() { using (var pd = Painter.CreatePrintDocument(H.Model, Path.GetFileName(H.FileName))) pd.Print(); }
        /// <summary>
        /// Releases nothing in this stub, whereas the DevExpress server disposes of the document it
        /// holds.
        /// </summary>
        public void Dispose() { }
    }


    /// <summary>A rich-text editor: the document shown as formatted text in a RichTextBox.</summary>
    [ToolboxItem(true)]
    public class RichEditControl : Control, ISupportInitialize, DevExpress.XtraPrinting.IPrintable
    {
        internal readonly DocHost H = new DocHost();
        readonly RichTextBox box;
        bool refreshPending, syncing, readOnly;
        int updateLevel;

        public RichEditControl()
        {
            box = new RichTextBox { Dock = DockStyle.Fill, BorderStyle = BorderStyle.None, HideSelection = false, DetectUrls = false, WordWrap = true, ScrollBars = RichTextBoxScrollBars.Both };
            Controls.Add(box);
            Size = new Size(400, 300);
            BackColor = SystemColors.Window;
            H.Model.ContentChanged += (s, e) => ScheduleRefresh();
            box.TextChanged += (s, e) =>
            {
                if (syncing) return;
                ApplyUserEdit();
                // Mono's RichTextBox repaints only what it measures as changed, and it measures a line with a tab or
                // a change of font wider than it draws it: typed text would be drawn over the rest of the line
                box.Invalidate();
                H.Modified = true;
                ModifiedChanged?.Invoke(this, EventArgs.Empty);
                ContentChanged?.Invoke(this, EventArgs.Empty);
                RaiseTextChanged();
            };
            box.SelectionChanged += (s, e) => SelectionChanged?.Invoke(this, EventArgs.Empty);
            box.KeyDown += (s, e) => OnKeyDown(e);
            box.KeyPress += (s, e) => OnKeyPress(e);
            // a click past a run's end leaves the caret in the run Mono keeps for the line's end, where typed text
            // would be drawn apart from the run; placed again by position, the caret goes into the run before it
            box.MouseClick += (s, e) => { if (box.SelectionLength == 0) box.Select(box.SelectionStart, 0); OnMouseClick(e); };
            box.DoubleClick += (s, e) => OnDoubleClick(e);
            Options.HorizontalScrollbar.Changed = Options.VerticalScrollbar.Changed = ApplyScrollbars;
            ActiveView.ZoomChanged = z => { try { box.ZoomFactor = z; } catch (ArgumentException) { } };
            H.Doc.SelGet = () => { var m = Map(); int s = ToModel(m, box.SelectionStart), e = ToModel(m, box.SelectionStart + box.SelectionLength); return H.Doc.CreateRange(s, e - s); };
            H.Doc.SelSet = (s, l) => { if (refreshPending) RefreshView(); var m = Map(); int a = ToBox(m, s), b = ToBox(m, s + l); box.Select(a, Math.Max(0, b - a)); };
        }

        int[] map; string mapText; int mapVersion = -1;
        /// <summary>Box character index to document position (the box may show list labels the document does not hold).</summary>
        int[] Map() { return MapFor(box.Text); }
        int[] MapFor(string bt)
        {
            if (map != null && bt == mapText && mapVersion == H.Model.Version) return map;
            var sb = new System.Text.StringBuilder();
            foreach (var p in H.Model.Main.Paras)
            {
                foreach (var c in p.Chars) sb.Append(c.Img != null ? '\uFFFC' : c.Field != null || c.C == '\u000E' ? '\u0001' : c.C);
                bool cellEnd = p.Cell != null && p.Cell.Paras.Last() == p && p.Cell.Row.Cells.Last() != p.Cell;
                sb.Append(cellEnd ? '\t' : '\n');
            }
            string mt = sb.ToString();
            var arr = new int[bt.Length + 1]; int j = 0;
            for (int i = 0; i < bt.Length; i++)
            {
                while (j < mt.Length && bt[i] != mt[j] && (mt[j] == '\uFFFC' || mt[j] == '\u0001')) j++;
                arr[i] = j;
                if (j < mt.Length && bt[i] == mt[j]) j++;
            }
            arr[bt.Length] = j;
            map = arr; mapText = bt; mapVersion = H.Model.Version;
            return arr;
        }
        static int ToModel(int[] m, int boxIndex) { return m[Math.Max(0, Math.Min(boxIndex, m.Length - 1))]; }
        static int ToBox(int[] m, int pos) { for (int i = 0; i < m.Length; i++) if (m[i] >= pos) return i; return m.Length - 1; }

        void RaiseTextChanged() { base.OnTextChanged(EventArgs.Empty); }

        void ApplyScrollbars()
        {
            bool h = Options.HorizontalScrollbar.Visibility != RichEditScrollbarVisibility.Hidden, v = Options.VerticalScrollbar.Visibility != RichEditScrollbarVisibility.Hidden;
            box.ScrollBars = h && v ? RichTextBoxScrollBars.Both : h ? RichTextBoxScrollBars.Horizontal : v ? RichTextBoxScrollBars.Vertical : RichTextBoxScrollBars.None;
        }

        string shownText = "";
        /// <summary>Carries the user's typing in the box over to the document: the changed span of text replaces
        /// the matching span of the document, so tables and formatting elsewhere stay.</summary>
        void ApplyUserEdit()
        {
            string now = box.Text, old = shownText;
            int pre = 0, max = Math.Min(now.Length, old.Length);
            while (pre < max && now[pre] == old[pre]) pre++;
            int suf = 0;
            while (suf < max - pre && now[now.Length - 1 - suf] == old[old.Length - 1 - suf]) suf++;
            int[] m = MapFor(old);
            int from = ToModel(m, pre), to = ToModel(m, old.Length - suf);
            string ins = now.Substring(pre, now.Length - suf - pre);
            syncing = true;
            try
            {
                if (to > from) H.Model.Main.Delete(from, to - from);
                if (ins.Length > 0) H.Model.Main.Insert(from, ins.Replace('\t', '\t'));
            }
            finally { syncing = false; }
            shownText = now;
        }

        void Pull() { }

        void ScheduleRefresh()
        {
            if (syncing) return;
            if (updateLevel > 0 || H.Model.UpdateLevel > 0) { refreshPending = true; return; }
            if (IsHandleCreated && !refreshPending) { refreshPending = true; try { BeginInvoke((Action)RefreshView); } catch (InvalidOperationException) { } }
            else refreshPending = true;
        }

        /// <summary>Shows the document's current content in the box.</summary>
        internal void RefreshView()
        {
            refreshPending = false;
            syncing = true;
            try
            {
                // the selection, in document positions, stays where it was (a formatting command keeps it)
                int selStart = -1, selEnd = -1;
                if (box.TextLength > 0 && box.Text == shownText) { var m0 = Map(); selStart = ToModel(m0, box.SelectionStart); selEnd = ToModel(m0, box.SelectionStart + box.SelectionLength); }
                string rtf = Serialization.ToRtf(H.Model, true, ShowMarks);
                try { box.Rtf = rtf; } catch (Exception) { box.Text = H.Doc.Text; }
                shownText = box.Text;
                if (selStart >= 0) { var m1 = Map(); int a = ToBox(m1, selStart), b = ToBox(m1, selEnd); box.Select(a, Math.Max(0, b - a)); }
            }
            finally { syncing = false; }
        }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); RefreshView(); }
        protected override void OnVisibleChanged(EventArgs e) { base.OnVisibleChanged(e); if (Visible && refreshPending) RefreshView(); }

        public Document Document { get { Pull(); return H.Doc; } }
        /// <summary>Shows paragraph marks (the Show/Hide command).</summary>
        internal bool ShowMarks { get => showMarks; set { showMarks = value; RefreshView(); } }
        bool showMarks;
        public RichEditControlOptions Options { get; } = new RichEditControlOptions();
        public RichEditView ActiveView { get; } = new RichEditView();
        public RichEditViewType ActiveViewType { get => ActiveView.Type; set => ActiveView.Type = value; }
        public RichEditAppearance Appearance { get; } = new RichEditAppearance();
        public DocumentLayout DocumentLayout => new DocumentLayout(H.Model);
        [DefaultValue(null)] public object MenuManager { get; set; }
        /// <summary>
        /// Only stored: the box's caret does not follow it, whereas DevExpress hides the caret of a
        /// read-only control when this is false.
        /// </summary>
        public bool ShowCaretInReadOnly { get; set; } = true;
        public float DpiX { get { using (var g = CreateGraphics()) return g.DpiX; } }
        public float DpiY { get { using (var g = CreateGraphics()) return g.DpiY; } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; box.ReadOnly = value; box.BackColor = BackColor; } }
        public bool Modified { get => H.Modified; set => H.Modified = value; }
        public bool IsUpdateLocked => updateLevel > 0;
        public event EventHandler ModifiedChanged, ContentChanged, SelectionChanged, DocumentLoaded, EmptyDocumentCreated;
        public override string Text { get { Pull(); return H.Doc.Text; } set { H.Doc.Text = value ?? ""; RefreshView(); } }
        public string RtfText { get { Pull(); return H.Doc.RtfText; } set { H.Doc.RtfText = value; RefreshView(); } }
        public string HtmlText { get { Pull(); return H.Doc.HtmlText; } set { H.Doc.HtmlText = value; RefreshView(); } }
        public byte[] OpenXmlBytes { get { Pull(); return H.Doc.OpenXmlBytes; } set { H.Doc.OpenXmlBytes = value; RefreshView(); } }
        public override Color BackColor { get => base.BackColor; set { base.BackColor = value; if (box != null) box.BackColor = value; } }
        public override Font Font { get => base.Font; set { base.Font = value; if (box != null) box.Font = value; } }
        internal RichTextBox Box => box;

        public bool LoadDocument(string fileName) { bool r = H.Load(fileName, DocumentFormat.Undefined); RefreshView(); DocumentLoaded?.Invoke(this, EventArgs.Empty); return r; }
        public bool LoadDocument(string fileName, DocumentFormat documentFormat) { bool r = H.Load(fileName, documentFormat); RefreshView(); DocumentLoaded?.Invoke(this, EventArgs.Empty); return r; }
        public bool LoadDocument(Stream stream, DocumentFormat documentFormat) { bool r = H.Load(stream, documentFormat); RefreshView(); DocumentLoaded?.Invoke(this, EventArgs.Empty); return r; }
        /// <summary>Asks for a file and loads it.</summary>
        public bool LoadDocument(IWin32Window parent)
        {
            using (var dlg = new OpenFileDialog { Filter = "Word Documents (*.docx)|*.docx|Rich Text Format (*.rtf)|*.rtf|Text Files (*.txt)|*.txt|All Files|*.*" })
                return dlg.ShowDialog(parent) == DialogResult.OK && LoadDocument(dlg.FileName);
        }
        public bool LoadDocument() { return LoadDocument((IWin32Window)FindForm()); }
        public void SaveDocument(string fileName, DocumentFormat documentFormat) { Pull(); H.Save(fileName, documentFormat); }
        public void SaveDocument(Stream stream, DocumentFormat documentFormat) { Pull(); H.Save(stream, documentFormat); }
        public bool SaveDocument() { Pull(); if (string.IsNullOrEmpty(H.FileName)) return SaveDocumentAs(); H.Save(H.FileName, Serialization.FormatOf(H.FileName)); return true; }
        public bool SaveDocumentAs()
        {
            using (var dlg = new SaveFileDialog { Filter = "Word Documents (*.docx)|*.docx|Rich Text Format (*.rtf)|*.rtf|Text Files (*.txt)|*.txt", DefaultExt = "docx" })
            {
                if (dlg.ShowDialog(FindForm()) != DialogResult.OK) return false;
                Pull(); H.Save(dlg.FileName, Serialization.FormatOf(dlg.FileName)); return true;
            }
        }
        public void ExportToPdf(string fileName) { Pull(); H.Pdf(fileName); }
        public void ExportToPdf(Stream stream) { Pull(); H.Pdf(stream); }
        public bool CreateNewDocument() { H.Model.Reset(); H.Modified = false; RefreshView(); EmptyDocumentCreated?.Invoke(this, EventArgs.Empty); return true; }
        /// <summary>
        /// As on the server, the flag is ignored, while DevExpress raises DocumentClosing first
        /// when it is true.
        /// </summary>
        public bool CreateNewDocument(bool raiseDocumentClosing) { return CreateNewDocument(); }
        public void BeginUpdate() { updateLevel++; H.Model.BeginUpdate(); }
        public void EndUpdate() { if (updateLevel > 0) updateLevel--; H.Model.EndUpdate(); if (updateLevel == 0 && refreshPending) RefreshView(); }
        public void Print() { Pull(); using (var pd = Painter.CreatePrintDocument(H.Model, Path.GetFileName(H.FileName))) pd.Print(); }
        public void ShowPrintDialog()
        {
            Pull();
            using (var pd = Painter.CreatePrintDocument(H.Model, Path.GetFileName(H.FileName)))
            using (var dlg = new PrintDialog { Document = pd, AllowSomePages = true, UseEXDialog = true })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) pd.Print();
        }
        public void ShowPrintPreview()
        {
            Pull();
            using (var ps = new DevExpress.XtraPrinting.PrintingSystem())
            {
                var link = new DevExpress.XtraPrinting.PrintableComponentLink(ps) { Component = this };
                link.ShowPreviewDialog(FindForm());
            }
        }
        public void ShowPageSetupForm()
        {
            Pull();
            var s = H.Model.Sections[0];
            using (var pd = Painter.CreatePrintDocument(H.Model, ""))
            using (var dlg = new PageSetupDialog { Document = pd, EnableMetric = true })
            {
                dlg.PageSettings.Margins = new System.Drawing.Printing.Margins((int)(s.MarginLeft / 3), (int)(s.MarginRight / 3), (int)(s.MarginTop / 3), (int)(s.MarginBottom / 3));
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK)
                {
                    var mg = dlg.PageSettings.Margins;
                    s.MarginLeft = mg.Left * 3; s.MarginRight = mg.Right * 3; s.MarginTop = mg.Top * 3; s.MarginBottom = mg.Bottom * 3;
                    s.Landscape = dlg.PageSettings.Landscape; H.Model.Changed();
                }
            }
        }
        public void SelectAll() { box.SelectAll(); }
        public void DeselectAll() { box.Select(0, 0); }
        public void Copy() { box.Copy(); }
        public void Cut() { if (!readOnly) box.Cut(); }
        public void Paste() { if (!readOnly) box.Paste(); }
        public void Undo() { box.Undo(); }
        public void Redo() { box.Redo(); }
        public bool CanUndo => box.CanUndo;
        public bool CanRedo => box.CanRedo;
        public void ScrollToCaret() { box.ScrollToCaret(); }
        internal System.Drawing.Printing.PrintDocument CreatePrintDocument() { Pull(); return Painter.CreatePrintDocument(H.Model, Path.GetFileName(H.FileName)); }
        System.Drawing.Printing.PrintDocument DevExpress.XtraPrinting.IPrintable.CreatePrintDocument() { return CreatePrintDocument(); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    // ---------------------------------------------------------------- layout API

    /// <summary>The document's page layout.</summary>
    public class DocumentLayout
    {
        readonly DocModel m; Layout layout; int version = -1;
        internal DocumentLayout(DocModel m) { this.m = m; }
        Layout L { get { if (layout == null || version != m.Version) { layout = Layout.Build(m); version = m.Version; } return layout; } }
        /// <summary>The page at index, or Nothing past the last page.</summary>
        public DevExpress.XtraRichEdit.API.Layout.LayoutPage GetPage(int pageIndex) { var l = L; return pageIndex >= 0 && pageIndex < l.Pages.Count ? new DevExpress.XtraRichEdit.API.Layout.LayoutPage(l.Pages[pageIndex], pageIndex) : null; }
        public int GetPageCount() { return L.Pages.Count; }
        /// <summary>
        /// Builds the whole layout and counts every page, whereas DevExpress gives the number of
        /// pages formatted so far while it formats in the background.
        /// </summary>
        public int GetFormattedPageCount() { return L.Pages.Count; }
    }
}

namespace DevExpress.XtraRichEdit.API.Layout
{
    public class FixedRange
    {
        public FixedRange(int start, int length) { Start = start; Length = length; }
        public int Start { get; }
        public int Length { get; }
    }

    public class LayoutPageArea
    {
        internal LayoutPageArea(int start, int length) { Range = new FixedRange(start, length); }
        public FixedRange Range { get; }
    }

    public class LayoutPageAreaCollection : List<LayoutPageArea> { }

    public class LayoutPage
    {
        internal LayoutPage(LPage p, int index)
        {
            Index = index; Bounds = new Rectangle(0, 0, (int)(p.W * 300 / 72), (int)(p.H * 300 / 72));
            foreach (var a in p.Areas) PageAreas.Add(new LayoutPageArea(a.start, a.len));
            MainContentRange = new FixedRange(p.Start, Math.Max(0, p.End - p.Start));
        }
        public int Index { get; }
        public Rectangle Bounds { get; }
        public LayoutPageAreaCollection PageAreas { get; } = new LayoutPageAreaCollection();
        public FixedRange MainContentRange { get; }
    }
}
