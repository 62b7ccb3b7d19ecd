// Stands in for DevExpress.XtraPrinting (PrintingSystem, PrintableComponentLink, preview form) and
// DevExpress.Drawing.Printing (DXPaperKind), on System.Drawing.Printing (PrintDocument, PrintPreviewControl).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.Drawing.Printing
{
    /// <summary>
    /// Imitates DevExpress printing on System.Drawing.Printing: a link builds a PrintDocument from
    /// its component, stores it on its printing system, and that system prints it, shows dialogs or
    /// renders its pages to images for a plain preview window. This enum lists only some of the
    /// paper kinds that DevExpress defines.
    /// </summary>
    public enum DXPaperKind
    {
        Custom = 0, Letter = 1, LetterSmall = 2, Tabloid = 3, Ledger = 4, Legal = 5, Statement = 6, Executive = 7, A3 = 8, A4 = 9, A4Small = 10, A5 = 11,
        B4 = 12, B5 = 13, Folio = 14, Quarto = 15, Standard10x14 = 16, Standard11x17 = 17, Note = 18, Number10Envelope = 20, DLEnvelope = 27, C5Envelope = 28
    }

    /// <summary>Paper sizes in hundredths of an inch (portrait).</summary>
    public static class DXPaperSizes
    {
        static readonly Dictionary<DXPaperKind, Size> sizes = new Dictionary<DXPaperKind, Size>
        {
            { DXPaperKind.Letter, new Size(850, 1100) }, { DXPaperKind.LetterSmall, new Size(850, 1100) }, { DXPaperKind.Tabloid, new Size(1100, 1700) }, { DXPaperKind.Ledger, new Size(1700, 1100) },
            { DXPaperKind.Legal, new Size(850, 1400) }, { DXPaperKind.Statement, new Size(550, 850) }, { DXPaperKind.Executive, new Size(725, 1050) }, { DXPaperKind.A3, new Size(1169, 1654) },
            { DXPaperKind.A4, new Size(827, 1169) }, { DXPaperKind.A4Small, new Size(827, 1169) }, { DXPaperKind.A5, new Size(583, 827) }, { DXPaperKind.B4, new Size(984, 1390) },
            { DXPaperKind.B5, new Size(717, 1012) }, { DXPaperKind.Folio, new Size(850, 1300) }, { DXPaperKind.Quarto, new Size(846, 1083) }, { DXPaperKind.Standard10x14, new Size(1000, 1400) },
            { DXPaperKind.Standard11x17, new Size(1100, 1700) }, { DXPaperKind.Note, new Size(850, 1100) }, { DXPaperKind.Number10Envelope, new Size(412, 950) }, { DXPaperKind.DLEnvelope, new Size(433, 866) }, { DXPaperKind.C5Envelope, new Size(638, 902) },
        };
        public static Size SizeInHundredths(DXPaperKind kind) { return sizes.TryGetValue(kind, out var s) ? s : sizes[DXPaperKind.Letter]; }
        public static DXPaperKind KindOf(float width, float height)
        {
            foreach (var kv in sizes) if (Math.Abs(kv.Value.Width - width) < 3 && Math.Abs(kv.Value.Height - height) < 3) return kv.Key;
            return DXPaperKind.Custom;
        }
    }
}

namespace DevExpress.XtraPrinting
{
    public enum PrintingSystemCommand { None = 0, ShowMarginsWindow = 52, Print = 1, PrintDirect = 2, PageSetup = 3, ExportPdf = 10, ClosePreview = 50, Zoom = 20 }

    /// <summary>A component that can be printed by a PrintableComponentLink.</summary>
    public interface IPrintable
    {
        PrintDocument CreatePrintDocument();
    }

    public class LinkCollection : CollectionBase
    {
        readonly PrintingSystemBase owner; internal LinkCollection(PrintingSystemBase owner) { this.owner = owner; }
        public object this[int index] => List[index];
        public int Add(object link) { if (link is LinkBase l) l.PrintingSystemBase = owner; return List.Add(link); }
        public void AddRange(object[] links) { foreach (var l in links) Add(l); }
        public bool Contains(object link) { return List.Contains(link); }
        public void Remove(object link) { List.Remove(link); }
    }

    /// <summary>The window showing a print preview of the document built by a link: the pages, rendered through a
    /// PreviewPrintController, one under the other, with zoom and print buttons.</summary>
    public class PrintPreviewFormEx : Form
    {
        readonly Panel pages = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DimGray };
        readonly ToolStrip bar = new ToolStrip();
        readonly ToolStripLabel pageLabel = new ToolStripLabel();
        internal PrintingSystemBase Owner;
        List<Image> images = new List<Image>();
        float zoom = 0.75f;
        public PrintPreviewFormEx()
        {
            Text = "Print Preview"; Size = new Size(900, 700); StartPosition = FormStartPosition.CenterScreen;
            Controls.Add(pages);
            var print = new ToolStripButton("Print...") { Name = "Print" };
            print.Click += (s, e) => Owner?.PrintDlg();
            var pageSetup = new ToolStripButton("Page Setup...") { Name = "PageSetup" };
            pageSetup.Click += (s, e) => Owner?.PageSetup();
            var zoomIn = new ToolStripButton("Zoom In"); zoomIn.Click += (s, e) => { zoom = Math.Min(4f, zoom * 1.25f); Arrange(); };
            var zoomOut = new ToolStripButton("Zoom Out"); zoomOut.Click += (s, e) => { zoom = Math.Max(0.1f, zoom / 1.25f); Arrange(); };
            var close = new ToolStripButton("Close"); close.Click += (s, e) => Close();
            bar.Items.AddRange(new ToolStripItem[] { print, pageSetup, new ToolStripSeparator(), zoomIn, zoomOut, new ToolStripSeparator(), pageLabel, new ToolStripSeparator(), close });
            Controls.Add(bar);
        }
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public bool AllowFormSkin { get; set; }
        public PrintingSystemBase PrintingSystem => Owner;
        public int PageCount => images.Count;

        /// <summary>Renders the document's pages and shows them.</summary>
        internal void ShowDocument(PrintDocument doc)
        {
            foreach (var i in images) i.Dispose();
            images = PrintingSystemBase.RenderPages(doc);
            pageLabel.Text = images.Count == 1 ? "1 page" : images.Count + " pages";
            Arrange();
        }

        void Arrange()
        {
            pages.SuspendLayout();
            foreach (Control c in pages.Controls.Cast<Control>().ToList()) { pages.Controls.Remove(c); c.Dispose(); }
            int y = 10;
            foreach (var img in images)
            {
                var phys = img.Tag is Size ps && ps.Width > 0 ? ps : new Size(img.Width, img.Height);
                float w = phys.Width / 100f * 96f * zoom, h = phys.Height / 100f * 96f * zoom;
                var pb = new PictureBox { Image = img, SizeMode = PictureBoxSizeMode.Zoom, BackColor = Color.White, Size = new Size((int)w, (int)h), Location = new Point(10, y), BorderStyle = BorderStyle.FixedSingle };
                pages.Controls.Add(pb);
                y += (int)h + 10;
            }
            pages.ResumeLayout();
        }

        protected override void Dispose(bool disposing) { if (disposing) foreach (var i in images) i.Dispose(); base.Dispose(disposing); }
    }

    public class PrintingSystemBase : Component, ISupportInitialize
    {
        PrintPreviewFormEx preview;
        internal PrintDocument Doc;
        internal bool ShowMargins;
        public PrintingSystemBase() { Links = new LinkCollection(this); }
        public PrintingSystemBase(IContainer container) : this() { container?.Add(this); }
        public LinkCollection Links { get; }
        public PrintPreviewFormEx PreviewFormEx { get { if (preview == null || preview.IsDisposed) preview = new PrintPreviewFormEx { Owner = this }; return preview; } }
        /// <summary>
        /// Each read prints the whole document again through a preview controller just to count
        /// pages, rather than reading pages already built as DevExpress does.
        /// </summary>
        public int PageCount { get { if (Doc == null) return 0; var imgs = RenderPages(Doc); foreach (var i in imgs) i.Dispose(); return imgs.Count; } }

        /// <summary>The document's pages as images, through a PreviewPrintController.</summary>
        internal static List<Image> RenderPages(PrintDocument doc)
        {
            var list = new List<Image>();
            if (doc == null) return list;
            var c = new PreviewPrintController(); var old = doc.PrintController;
            doc.PrintController = c;
            try
            {
                doc.Print();
                foreach (var p in c.GetPreviewPageInfo())
                {
                    // keep the page's physical size (hundredths of an inch) with the image
                    var img = p.Image; img.Tag = p.PhysicalSize; list.Add(img);
                }
            }
            finally { doc.PrintController = old; }
            return list;
        }
        public bool Landscape { get => Doc?.DefaultPageSettings.Landscape ?? false; set { if (Doc != null) Doc.DefaultPageSettings.Landscape = value; } }
        public event EventHandler StartPrint, EndPrint;
        /// <summary>Runs a preview/print command on the built document.</summary>
        public void ExecCommand(PrintingSystemCommand command)
        {
            switch (command)
            {
                case PrintingSystemCommand.ShowMarginsWindow: ShowMargins = !ShowMargins; break;
                case PrintingSystemCommand.Print: PrintDlg(); break;
                case PrintingSystemCommand.PrintDirect: Print(); break;
                case PrintingSystemCommand.PageSetup: PageSetup(); break;
                case PrintingSystemCommand.ClosePreview: if (preview != null && !preview.IsDisposed) preview.Close(); break;
            }
        }
        /// <summary>
        /// The args are dropped, so a command that needs an argument, such as a zoom factor, gets
        /// none, unlike DevExpress, which passes them on.
        /// </summary>
        public void ExecCommand(PrintingSystemCommand command, object[] args) { ExecCommand(command); }
        internal void Print() { if (Doc == null) return; StartPrint?.Invoke(this, EventArgs.Empty); Doc.Print(); EndPrint?.Invoke(this, EventArgs.Empty); }
        internal void PrintDlg()
        {
            if (Doc == null) return;
            using (var dlg = new PrintDialog { Document = Doc, AllowSomePages = true, UseEXDialog = true })
                if (dlg.ShowDialog() == DialogResult.OK) Print();
        }
        internal void PageSetup()
        {
            if (Doc == null) return;
            using (var dlg = new PageSetupDialog { Document = Doc, EnableMetric = true })
                if (dlg.ShowDialog() == DialogResult.OK && preview != null && !preview.IsDisposed) preview.ShowDocument(Doc);
        }
        internal void ShowPreview(bool modal, IWin32Window owner)
        {
            var f = PreviewFormEx;
            f.ShowDocument(Doc);
            if (modal) { f.MdiParent = null; f.ShowDialog(owner); f.Dispose(); }
            else f.Show();
        }
        public void BeginInit() { }
        public void EndInit() { }
        protected override void Dispose(bool disposing) { if (disposing) { preview?.Dispose(); Doc?.Dispose(); } base.Dispose(disposing); }
    }

    public class PrintingSystem : PrintingSystemBase
    {
        public PrintingSystem() { }
        public PrintingSystem(IContainer container) : base(container) { }
    }

    public class LinkBase : Component
    {
        PrintingSystemBase ps;
        public LinkBase() { }
        public LinkBase(IContainer container) { container?.Add(this); }
        public PrintingSystemBase PrintingSystemBase { get => ps ?? (ps = new PrintingSystem()); set => ps = value; }
        public PrintingSystemBase PrintingSystem => PrintingSystemBase;
        public bool Landscape { get; set; }
        public DevExpress.Drawing.Printing.DXPaperKind PaperKind { get; set; } = DevExpress.Drawing.Printing.DXPaperKind.Letter;
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public Size CustomPaperSize { get; set; }
        public event EventHandler CreateDocumentStarted;
        protected virtual PrintDocument Build() { return null; }
        /// <summary>Builds the printable document from the component.</summary>
        public void CreateDocument()
        {
            CreateDocumentStarted?.Invoke(this, EventArgs.Empty);
            PrintingSystemBase.Doc?.Dispose();
            PrintingSystemBase.Doc = Build();
        }
        public void CreateDocument(PrintingSystemBase ps) { PrintingSystemBase = ps; CreateDocument(); }
        public void Print() { if (PrintingSystemBase.Doc == null) CreateDocument(); PrintingSystemBase.Print(); }
        public void Print(string printerName) { if (PrintingSystemBase.Doc == null) CreateDocument(); if (!string.IsNullOrEmpty(printerName)) PrintingSystemBase.Doc.PrinterSettings.PrinterName = printerName; PrintingSystemBase.Print(); }
        public void PrintDlg() { if (PrintingSystemBase.Doc == null) CreateDocument(); PrintingSystemBase.PrintDlg(); }
        public void ShowPreview() { if (PrintingSystemBase.Doc == null) CreateDocument(); PrintingSystemBase.ShowPreview(false, null); }
        /// <summary>
        /// The look-and-feel argument is ignored and the plain preview form is shown, unlike
        /// DevExpress, which skins the preview with it.
        /// </summary>
        public void ShowPreview(DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel) { ShowPreview(); }
        public void ShowPreviewDialog() { if (PrintingSystemBase.Doc == null) CreateDocument(); PrintingSystemBase.ShowPreview(true, null); }
        public void ShowPreviewDialog(IWin32Window owner) { if (PrintingSystemBase.Doc == null) CreateDocument(); PrintingSystemBase.ShowPreview(true, owner); }
        /// <summary>
        /// Shows the same toolbar preview as ShowPreview, with no ribbon, unlike DevExpress, which
        /// shows a ribbon preview.
        /// </summary>
        public void ShowRibbonPreview(DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel) { ShowPreview(); }
        public void ShowRibbonPreviewDialog(DevExpress.LookAndFeel.UserLookAndFeel lookAndFeel) { ShowPreviewDialog(); }
        /// <summary>
        /// This stub exports only a RichEditControl or GridControl component and throws
        /// NotSupportedException for any other, while DevExpress exports any printable component
        /// through its built document.
        /// </summary>
        public void ExportToPdf(string filePath)
        {
            if (this is PrintableComponentLink pl && pl.Component is DevExpress.XtraRichEdit.RichEditControl rc) { rc.ExportToPdf(filePath); return; }
            if (this is PrintableComponentLink gl && gl.Component is DevExpress.XtraGrid.GridControl gc) { gc.ExportToPdf(filePath); return; }
            throw new NotSupportedException("PDF export needs a RichEditControl or GridControl component");
        }
    }

    /// <summary>Prints a component (RichEditControl, GridControl ...) through System.Drawing.Printing.</summary>
    public class PrintableComponentLink : LinkBase
    {
        public PrintableComponentLink() { }
        public PrintableComponentLink(IContainer container) : base(container) { }
        public PrintableComponentLink(PrintingSystemBase ps) { PrintingSystemBase = ps; }
        public IPrintable Component { get; set; }
        protected override PrintDocument Build()
        {
            if (Component == null) return null;
            var pd = Component.CreatePrintDocument();
            if (Landscape) pd.DefaultPageSettings.Landscape = true;
            return pd;
        }
    }

    /// <summary>Export options kept for the calls that pass them.</summary>
    public class PdfExportOptions { public bool ConvertImagesToJpeg { get; set; } public string PageRange { get; set; } = ""; }
    public class XlsxExportOptions { public bool ExportHyperlinks { get; set; } }
}
