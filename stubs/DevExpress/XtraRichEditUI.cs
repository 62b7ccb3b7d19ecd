// Stands in for the DevExpress WinForms controls: DevExpress.XtraRichEdit.UI, the ready-made bar and
// ribbon items (pages, groups, commands) bound to a RichEditControl through a RichEditBarController
// or a page category's Control. A click runs the item's command on the bound control through the
// RichEdit stand-in (its document API, or its model where the API has no member for the command:
// sections, lists, pictures, bookmarks, document settings). Encrypt with Password stays disabled (an
// encrypted .docx needs MS-OFFCRYPTO, which no served package writes). Also the ribbon's font size and
// border editors (XtraRichEdit.Design / Forms.Design).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraBars.Ribbon;
using DevExpress.XtraRichEdit.API.Native;

namespace DevExpress.XtraRichEdit.UI
{
    /// <summary>Binds bar items to a RichEditControl.</summary>
    [ToolboxItem(false)]
    public class RichEditBarController : Component, ISupportInitialize
    {
        /// <summary>
        /// Each item's constructor sets its caption and stores a command delegate, and a click
        /// hands the bound RichEditControl to that delegate. After any command, every live check
        /// item bound to the same control re-reads its State, found through a static list of weak
        /// references. Cmd carries out the commands through the control's Document API or directly
        /// on its model. It keeps per-control state (the border pen, a selected table column, the
        /// header or footer being edited) in a ConditionalWeakTable, so this state goes away with
        /// the control. It asks the user for values through small modal forms built in code.
        /// </summary>
        RichEditControl control;
        public RichEditBarController() { }
        public RichEditBarController(IContainer container) { container?.Add(this); }
        public RichEditControl Control { get => control; set { control = value; foreach (var i in BarItems.OfType<IRichEditCommandItem>()) i.Control = value; } }
        public RichEditBarItemCollection BarItems { get; } = new RichEditBarItemCollection();
        public void BeginInit() { }
        public void EndInit() { Control = control; }
    }

    public class RichEditBarItemCollection : List<BarItem>
    {
        public new void AddRange(IEnumerable<BarItem> items) { foreach (var i in items) Add(i); }
    }

    public interface IRichEditCommandItem { RichEditControl Control { get; set; } }

    public class RichEditCommandBarButtonItem : BarButtonItem, IRichEditCommandItem
    {
        internal Action<RichEditControl> Command;
        public RichEditControl Control { get; set; }
        internal override void OnClick(BarItemLink link) { base.OnClick(link); if (Control != null && Command != null) { Command(Control); RichEditCommandBarCheckItem.RefreshStates(Control); } }
    }

    public class RichEditCommandBarCheckItem : BarCheckItem, IRichEditCommandItem
    {
        internal Action<RichEditControl> Command;
        internal Func<RichEditControl, bool> State;
        public RichEditControl Control { get; set; }
        static readonly List<WeakReference<RichEditCommandBarCheckItem>> live = new List<WeakReference<RichEditCommandBarCheckItem>>();
        public RichEditCommandBarCheckItem() { lock (live) { live.RemoveAll(w => !w.TryGetTarget(out _)); live.Add(new WeakReference<RichEditCommandBarCheckItem>(this)); } }
        internal override void OnClick(BarItemLink link)
        {
            if (Control == null || Command == null) return;
            Command(Control);
            if (State == null) Checked = !Checked;
            RefreshStates(Control);
        }
        /// <summary>After a command, every check item bound to the control shows the state it now has (e.g. one of the column counts).</summary>
        internal static void RefreshStates(RichEditControl c)
        {
            List<RichEditCommandBarCheckItem> items;
            lock (live) items = live.Select(w => w.TryGetTarget(out var i) ? i : null).Where(i => i != null && i.Control == c && i.State != null).ToList();
            foreach (var i in items) { try { i.Checked = i.State(c); } catch (Exception) { } }
        }
    }

    public class RichEditCommandBarSubItem : BarSubItem, IRichEditCommandItem
    {
        public RichEditControl Control { get; set; }
    }

    public class RichEditCommandBarEditItem : BarEditItem, IRichEditCommandItem
    {
        internal Action<RichEditControl, object> Apply;
        public RichEditControl Control { get; set; }
        public RichEditCommandBarEditItem() { EditValueChanged += (s, e) => { if (Control != null && Apply != null && EditValue != null) Apply(Control, EditValue); }; }
    }

    /// <summary>The table styles gallery of the Design page.</summary>
    public class GalleryChangeTableStyleItemBase : RibbonGalleryBarItem, IRichEditCommandItem
    {
        public RichEditControl Control { get; set; }
        public GalleryItem CurrentItem { get; set; }
        public BarItemLink DeleteItemLink { get; set; }
        public BarItemLink ModifyItemLink { get; set; }
        public BarItemLink NewItemLink { get; set; }
        public BaseGallery PopupGallery { get; set; }
    }

    public class RichEditRibbonPageCategory : RibbonPageCategory
    {
        public RichEditControl Control { get; set; }
    }

    public class AddSpacingAfterParagraphItem : RichEditCommandBarButtonItem { public AddSpacingAfterParagraphItem() { Caption = "Add Space After Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingAfter = Cmd.Points(c, 12)); } }
    public class AddSpacingBeforeParagraphItem : RichEditCommandBarButtonItem { public AddSpacingBeforeParagraphItem() { Caption = "Add Space Before Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingBefore = Cmd.Points(c, 12)); } }
    public class CapitalizeEachWordCaseItem : RichEditCommandBarButtonItem { public CapitalizeEachWordCaseItem() { Caption = "Capitalize Each Word"; Command = c => Cmd.ChangeText(c, s => System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(s.ToLower())); } }
    public class ChangeFloatingObjectAlignmentItem : RichEditCommandBarSubItem { public ChangeFloatingObjectAlignmentItem() { Caption = "Position"; } }
    public class ChangeFloatingObjectFillColorItem : RichEditCommandBarButtonItem { public ChangeFloatingObjectFillColorItem() { Caption = "Shape Fill"; Command = c => Cmd.PickColor(col => Cmd.Shapes(c, i => i.Fill = col)); } }
    public class ChangeFloatingObjectOutlineColorItem : RichEditCommandBarButtonItem { public ChangeFloatingObjectOutlineColorItem() { Caption = "Shape Outline"; Command = c => Cmd.PickColor(col => Cmd.Shapes(c, i => i.Line = col)); } }
    public class ChangeFloatingObjectOutlineWeightItem : RichEditCommandBarEditItem { public ChangeFloatingObjectOutlineWeightItem() { Caption = "Shape Outline Weight"; Apply = (c, v) => { var f = Cmd.Weight(v); if (f >= 0) Cmd.Shapes(c, i => { i.LineWidth = f; if (i.Line == null) i.Line = Color.Black; }); }; } }
    public class ChangeFloatingObjectTextWrapTypeItem : RichEditCommandBarSubItem { public ChangeFloatingObjectTextWrapTypeItem() { Caption = "Wrap Text"; } }
    public class ChangeFontColorItem : RichEditCommandBarButtonItem { public ChangeFontColorItem() { Caption = "Font Color"; Command = c => Cmd.PickColor(col => Cmd.Chars(c, p => p.ForeColor = col)); } }
    public class ChangeFontHighlightColorItem : RichEditCommandBarButtonItem { public ChangeFontHighlightColorItem() { Caption = "Text Highlight Color"; Command = c => Cmd.PickColor(col => Cmd.Chars(c, p => p.HighlightColor = col)); } }
    public class ChangeFontNameItem : RichEditCommandBarEditItem { public ChangeFontNameItem() { Caption = "Font"; Apply = (c, v) => Cmd.Chars(c, p => p.FontName = Convert.ToString(v)); } }
    public class ChangeFontSizeItem : RichEditCommandBarEditItem { public ChangeFontSizeItem() { Caption = "Font Size"; Apply = (c, v) => { if (float.TryParse(Convert.ToString(v), out var f) && f > 0) Cmd.Chars(c, p => p.FontSize = f); }; } }
    public class ChangeHyphenationOptionsItem : RichEditCommandBarSubItem { public ChangeHyphenationOptionsItem() { Caption = "Hyphenation"; } }
    public class ChangePageColorItem : RichEditCommandBarButtonItem { public ChangePageColorItem() { Caption = "Page Color"; Command = c => Cmd.PickColor(col => Cmd.PageColor(c, col)); } }
    public class ChangeParagraphBackColorItem : RichEditCommandBarButtonItem { public ChangeParagraphBackColorItem() { Caption = "Shading"; Command = c => Cmd.PickColor(col => Cmd.Paras(c, p => p.BackColor = col)); } }
    public class ChangeParagraphLineSpacingItem : RichEditCommandBarSubItem { public ChangeParagraphLineSpacingItem() { Caption = "Line Spacing"; } }
    public class ChangeSectionColumnsItem : RichEditCommandBarSubItem { public ChangeSectionColumnsItem() { Caption = "Columns"; } }
    public class ChangeSectionLineNumberingItem : RichEditCommandBarSubItem { public ChangeSectionLineNumberingItem() { Caption = "Line Numbers"; } }
    public class ChangeSectionPageMarginsItem : RichEditCommandBarSubItem { public ChangeSectionPageMarginsItem() { Caption = "Margins"; } }
    public class ChangeSectionPageOrientationItem : RichEditCommandBarSubItem { public ChangeSectionPageOrientationItem() { Caption = "Orientation"; } }
    public class ChangeSectionPaperKindItem : RichEditCommandBarSubItem { public ChangeSectionPaperKindItem() { Caption = "Size"; } }
    public class ChangeTableBorderColorItem : RichEditCommandBarButtonItem { public ChangeTableBorderColorItem() { Caption = "Pen Color"; Command = c => Cmd.PickColor(col => Cmd.ForSelectedCells(c, cell => { cell.Borders.Top.LineColor = col; cell.Borders.Bottom.LineColor = col; cell.Borders.Left.LineColor = col; cell.Borders.Right.LineColor = col; })); } }
    public class ChangeTableBorderLineStyleItem : RichEditCommandBarEditItem { public ChangeTableBorderLineStyleItem() { Caption = "Line Style"; Apply = (c, v) => Cmd.PenStyle(c, Convert.ToString(v)); } }
    public class ChangeTableBorderLineWeightItem : RichEditCommandBarEditItem { public ChangeTableBorderLineWeightItem() { Caption = "Line Weight"; Apply = (c, v) => { var f = Cmd.Weight(v); if (f > 0) Cmd.PenWeight(c, f); }; } }
    public class ChangeTableBordersItem : RichEditCommandBarSubItem { public ChangeTableBordersItem() { Caption = "Borders"; } }
    public class ChangeTableCellsShadingItem : RichEditCommandBarButtonItem { public ChangeTableCellsShadingItem() { Caption = "Shading"; Command = c => Cmd.PickColor(col => Cmd.ForSelectedCells(c, cell => cell.BackgroundColor = col)); } }
    public class ChangeTextCaseItem : RichEditCommandBarSubItem { public ChangeTextCaseItem() { Caption = "Change Case"; } }
    public class ClearFormattingItem : RichEditCommandBarButtonItem { public ClearFormattingItem() { Caption = "Clear Formatting"; Command = c => Cmd.Chars(c, p => { p.Bold = false; p.Italic = false; p.Underline = UnderlineType.None; p.Strikeout = StrikeoutType.None; p.Superscript = false; p.Subscript = false; }); } }
    public class ClipboardRibbonPageGroup : RibbonPageGroup { public ClipboardRibbonPageGroup() { Text = "Clipboard"; } }
    public class ClosePageHeaderFooterItem : RichEditCommandBarButtonItem { public ClosePageHeaderFooterItem() { Caption = "Close Header and Footer"; Command = c => Cmd.CloseHeaderFooter(c); } }
    public class CommonRibbonPageGroup : RibbonPageGroup { public CommonRibbonPageGroup() { Text = "Common"; } }
    public class CopyItem : RichEditCommandBarButtonItem { public CopyItem() { Caption = "Copy"; Command = c => c.Copy(); } }
    public class CutItem : RichEditCommandBarButtonItem { public CutItem() { Caption = "Cut"; Command = c => c.Cut(); } }
    public class DecreaseIndentItem : RichEditCommandBarButtonItem { public DecreaseIndentItem() { Caption = "Decrease Indent"; Command = c => Cmd.Paras(c, p => p.LeftIndent = Math.Max(0f, (p.LeftIndent ?? 0f) - Cmd.HalfInch(c))); } }
    public class DeleteTableColumnsItem : RichEditCommandBarButtonItem { public DeleteTableColumnsItem() { Caption = "Delete Columns"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) if (i < row.Cells.Count) row.Cells[i].Delete(); }); } }
    public class DeleteTableElementsItem : RichEditCommandBarSubItem { public DeleteTableElementsItem() { Caption = "Delete"; } }
    public class DeleteTableItem : RichEditCommandBarButtonItem { public DeleteTableItem() { Caption = "Delete Table"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Tables.Remove(t)); } }
    public class DeleteTableRowsItem : RichEditCommandBarButtonItem { public DeleteTableRowsItem() { Caption = "Delete Rows"; Command = c => Cmd.InTable(c, (t, r, cell, d) => r.Delete()); } }
    public class EditPageFooterItem : RichEditCommandBarButtonItem { public EditPageFooterItem() { Caption = "Footer"; Command = c => Cmd.EditHeaderFooter(c, false); } }
    /// <summary>
    /// Both header and footer items ask for plain text and replace the whole header or footer,
    /// whereas DevExpress moves the caret into the page header or footer for editing in place.
    /// </summary>
    public class EditPageHeaderItem : RichEditCommandBarButtonItem { public EditPageHeaderItem() { Caption = "Header"; Command = c => Cmd.EditHeaderFooter(c, true); } }
    public class EditingRibbonPageGroup : RibbonPageGroup { public EditingRibbonPageGroup() { Text = "Editing"; } }
    public class EncryptDocumentItem : RichEditCommandBarButtonItem { public EncryptDocumentItem() { Caption = "Encrypt with Password"; Enabled = false; /* an encrypted .docx is an OLE compound file with MS-OFFCRYPTO streams, which neither served package writes */ } }
    public class FileNewItem : RichEditCommandBarButtonItem { public FileNewItem() { Caption = "New"; Command = c => c.CreateNewDocument(); } }
    public class FileOpenItem : RichEditCommandBarButtonItem { public FileOpenItem() { Caption = "Open"; Command = c => c.LoadDocument(); } }
    public class FileRibbonPage : RibbonPage { public FileRibbonPage() { Text = "File"; } }
    public class FileSaveAsItem : RichEditCommandBarButtonItem { public FileSaveAsItem() { Caption = "Save As"; Command = c => c.SaveDocumentAs(); } }
    public class FileSaveItem : RichEditCommandBarButtonItem { public FileSaveItem() { Caption = "Save"; Command = c => c.SaveDocument(); } }
    /// <summary>
    /// Asks for the text in a small prompt and selects the next hit after the selection, wrapping
    /// to the first, whereas DevExpress opens its Find and Replace dialog.
    /// </summary>
    public class FindItem : RichEditCommandBarButtonItem { public FindItem() { Caption = "Find"; Command = c => Cmd.Find(c); } }
    public class FloatingObjectBringForwardItem : RichEditCommandBarButtonItem { public FloatingObjectBringForwardItem() { Caption = "Bring Forward"; Command = c => Cmd.Order(c, 1); } }
    public class FloatingObjectBringForwardSubItem : RichEditCommandBarSubItem { public FloatingObjectBringForwardSubItem() { Caption = "Bring to Front"; } }
    public class FloatingObjectBringInFrontOfTextItem : RichEditCommandBarButtonItem { public FloatingObjectBringInFrontOfTextItem() { Caption = "Bring in Front of Text"; Command = c => Cmd.Wrap(c, TextWrappingType.InFrontOfText); } }
    public class FloatingObjectBringToFrontItem : RichEditCommandBarButtonItem { public FloatingObjectBringToFrontItem() { Caption = "Bring to Front"; Command = c => Cmd.Order(c, 2); } }
    public class FloatingObjectSendBackwardItem : RichEditCommandBarButtonItem { public FloatingObjectSendBackwardItem() { Caption = "Send Backward"; Command = c => Cmd.Order(c, -1); } }
    public class FloatingObjectSendBackwardSubItem : RichEditCommandBarSubItem { public FloatingObjectSendBackwardSubItem() { Caption = "Send to Back"; } }
    public class FloatingObjectSendBehindTextItem : RichEditCommandBarButtonItem { public FloatingObjectSendBehindTextItem() { Caption = "Send Behind Text"; Command = c => Cmd.Wrap(c, TextWrappingType.BehindText); } }
    public class FloatingObjectSendToBackItem : RichEditCommandBarButtonItem { public FloatingObjectSendToBackItem() { Caption = "Send to Back"; Command = c => Cmd.Order(c, -2); } }
    public class FloatingPictureToolsArrangePageGroup : RibbonPageGroup { public FloatingPictureToolsArrangePageGroup() { Text = "Arrange"; } }
    public class FloatingPictureToolsFormatPage : RibbonPage { public FloatingPictureToolsFormatPage() { Text = "Format"; } }
    public class FloatingPictureToolsRibbonPageCategory : RichEditRibbonPageCategory { public FloatingPictureToolsRibbonPageCategory() { Text = "Picture Tools"; } }
    public class FloatingPictureToolsShapeStylesPageGroup : RibbonPageGroup { public FloatingPictureToolsShapeStylesPageGroup() { Text = "Shape Styles"; } }
    public class FontRibbonPageGroup : RibbonPageGroup { public FontRibbonPageGroup() { Text = "Font"; } }
    public class FontSizeDecreaseItem : RichEditCommandBarButtonItem { public FontSizeDecreaseItem() { Caption = "Shrink Font"; Command = c => Cmd.Chars(c, p => p.FontSize = Cmd.NextSize(p.FontSize, -1)); } }
    public class FontSizeIncreaseItem : RichEditCommandBarButtonItem { public FontSizeIncreaseItem() { Caption = "Grow Font"; Command = c => Cmd.Chars(c, p => p.FontSize = Cmd.NextSize(p.FontSize, +1)); } }
    public class GalleryChangeStyleItem : RibbonGalleryBarItem, IRichEditCommandItem
    {
        public RichEditControl Control { get; set; }
        public GalleryChangeStyleItem()
        {
            Caption = "Quick Styles";
            BeforePopup = () => { if (Control != null) Cmd.FillStyleGallery(Control, Gallery); };
            Gallery.ItemClick += (s, e) => { if (Control != null) Cmd.ApplyStyle(Control, e.Item.Tag as string); };
        }
    }
    public class GalleryChangeTableStyleItem : GalleryChangeTableStyleItemBase
    {
        public GalleryChangeTableStyleItem()
        {
            Caption = "Table Styles";
            // Offers five fixed looks, whereas the DevExpress gallery lists the table styles of
            // the document.
            BeforePopup = () => Cmd.FillTableStyleGallery(Gallery);
            Gallery.ItemClick += (s, e) => { if (Control != null) Cmd.ApplyTableLook(Control, e.Item.Tag as string); };
        }
    }
    public class GoToNextHeaderFooterItem : RichEditCommandBarButtonItem { public GoToNextHeaderFooterItem() { Caption = "Show Next"; Command = c => Cmd.StepHeaderFooter(c, 1); } }
    public class GoToPageFooterItem : RichEditCommandBarButtonItem { public GoToPageFooterItem() { Caption = "Go to Footer"; Command = c => Cmd.EditHeaderFooter(c, false); } }
    public class GoToPageHeaderItem : RichEditCommandBarButtonItem { public GoToPageHeaderItem() { Caption = "Go to Header"; Command = c => Cmd.EditHeaderFooter(c, true); } }
    public class GoToPreviousHeaderFooterItem : RichEditCommandBarButtonItem { public GoToPreviousHeaderFooterItem() { Caption = "Show Previous"; Command = c => Cmd.StepHeaderFooter(c, -1); } }
    public class HeaderFooterRibbonPageGroup : RibbonPageGroup { public HeaderFooterRibbonPageGroup() { Text = "Header Footer"; } }
    public class HeaderFooterToolsDesignCloseRibbonPageGroup : RibbonPageGroup { public HeaderFooterToolsDesignCloseRibbonPageGroup() { Text = "Close"; } }
    public class HeaderFooterToolsDesignNavigationRibbonPageGroup : RibbonPageGroup { public HeaderFooterToolsDesignNavigationRibbonPageGroup() { Text = "Navigation"; } }
    public class HeaderFooterToolsDesignRibbonPage : RibbonPage { public HeaderFooterToolsDesignRibbonPage() { Text = "Design"; } }
    public class HeaderFooterToolsRibbonPageCategory : RichEditRibbonPageCategory { public HeaderFooterToolsRibbonPageCategory() { Text = "Header & Footer Tools"; } }
    public class HomeRibbonPage : RibbonPage { public HomeRibbonPage() { Text = "Home"; } }
    public class IllustrationsRibbonPageGroup : RibbonPageGroup { public IllustrationsRibbonPageGroup() { Text = "Illustrations"; } }
    public class IncreaseIndentItem : RichEditCommandBarButtonItem { public IncreaseIndentItem() { Caption = "Increase Indent"; Command = c => Cmd.Paras(c, p => p.LeftIndent = (p.LeftIndent ?? 0f) + Cmd.HalfInch(c)); } }
    public class InsertBookmarkItem : RichEditCommandBarButtonItem { public InsertBookmarkItem() { Caption = "Bookmark"; Command = c => Cmd.InsertBookmark(c); } }
    public class InsertBreakItem : RichEditCommandBarSubItem { public InsertBreakItem() { Caption = "Breaks"; } }
    public class InsertColumnBreakItem : RichEditCommandBarButtonItem { public InsertColumnBreakItem() { Caption = "Column"; Command = c => Cmd.InsertAtCaret(c, "\u000E"); } }
    public class InsertFloatingPictureItem : RichEditCommandBarButtonItem { public InsertFloatingPictureItem() { Caption = "Picture"; Command = c => Cmd.InsertPicture(c); } }
    public class InsertHyperlinkItem : RichEditCommandBarButtonItem { public InsertHyperlinkItem() { Caption = "Hyperlink"; Command = c => Cmd.InsertHyperlink(c); } }
    public class InsertObjectItem : RichEditCommandBarButtonItem { public InsertObjectItem() { Caption = "Object"; Command = c => Cmd.InsertFileContent(c); } }
    public class InsertPageBreakItem : RichEditCommandBarButtonItem { public InsertPageBreakItem() { Caption = "Page"; Command = c => Cmd.InsertPageBreak(c); } }
    public class InsertPageBreakItem2 : RichEditCommandBarButtonItem { public InsertPageBreakItem2() { Caption = "Page Break"; Command = c => Cmd.InsertPageBreak(c); } }
    public class InsertPageCountItem : RichEditCommandBarButtonItem { public InsertPageCountItem() { Caption = "Page Count"; Command = c => c.Document.Fields.Create(c.Document.CaretPosition, "NUMPAGES"); } }
    public class InsertPageNumberItem : RichEditCommandBarButtonItem { public InsertPageNumberItem() { Caption = "Page Number"; Command = c => c.Document.Fields.Create(c.Document.CaretPosition, "PAGE"); } }
    public class InsertRibbonPage : RibbonPage { public InsertRibbonPage() { Text = "Insert"; } }
    public class InsertSectionBreakContinuousItem : RichEditCommandBarButtonItem { public InsertSectionBreakContinuousItem() { Caption = "Section (Continuous)"; Command = c => Cmd.InsertSection(c, SectionStartType.Continuous); } }
    public class InsertSectionBreakEvenPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakEvenPageItem() { Caption = "Section (Even Page)"; Command = c => Cmd.InsertSection(c, SectionStartType.EvenPage); } }
    public class InsertSectionBreakNextPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakNextPageItem() { Caption = "Section (Next Page)"; Command = c => Cmd.InsertSection(c, SectionStartType.NextPage); } }
    public class InsertSectionBreakOddPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakOddPageItem() { Caption = "Section (Odd Page)"; Command = c => Cmd.InsertSection(c, SectionStartType.OddPage); } }
    /// <summary>
    /// Offers a fixed set of characters in a button grid, whereas the DevExpress Symbol dialog
    /// offers the characters of a chosen font.
    /// </summary>
    public class InsertSymbolItem : RichEditCommandBarButtonItem { public InsertSymbolItem() { Caption = "Symbol"; Command = c => Cmd.InsertSymbol(c); } }
    public class InsertTableColumnToLeftItem : RichEditCommandBarButtonItem { public InsertTableColumnToLeftItem() { Caption = "Insert Left"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) row.Cells.InsertBefore(Math.Min(i, row.Cells.Count - 1)); }); } }
    public class InsertTableColumnToRightItem : RichEditCommandBarButtonItem { public InsertTableColumnToRightItem() { Caption = "Insert Right"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) row.Cells.InsertAfter(Math.Min(i, row.Cells.Count - 1)); }); } }
    public class InsertTableItem : RichEditCommandBarButtonItem { public InsertTableItem() { Caption = "Table"; Command = c => Cmd.InsertTable(c); } }
    public class InsertTableRowAboveItem : RichEditCommandBarButtonItem { public InsertTableRowAboveItem() { Caption = "Insert Above"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.Rows.InsertBefore(r.Index)); } }
    public class InsertTableRowBelowItem : RichEditCommandBarButtonItem { public InsertTableRowBelowItem() { Caption = "Insert Below"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.Rows.InsertAfter(r.Index)); } }
    /// <summary>
    /// DevExpress inserts a floating text box shape, not the bordered one-cell table that
    /// Cmd.InsertTextBox builds.
    /// </summary>
    public class InsertTextBoxItem : RichEditCommandBarButtonItem { public InsertTextBoxItem() { Caption = "Text Box"; Command = c => Cmd.InsertTextBox(c); } }
    public class LinksRibbonPageGroup : RibbonPageGroup { public LinksRibbonPageGroup() { Text = "Links"; } }
    public class MakeTextLowerCaseItem : RichEditCommandBarButtonItem { public MakeTextLowerCaseItem() { Caption = "lowercase"; Command = c => Cmd.ChangeText(c, s => s.ToLower()); } }
    public class MakeTextUpperCaseItem : RichEditCommandBarButtonItem { public MakeTextUpperCaseItem() { Caption = "UPPERCASE"; Command = c => Cmd.ChangeText(c, s => s.ToUpper()); } }
    public class MergeTableCellsItem : RichEditCommandBarButtonItem { public MergeTableCellsItem() { Caption = "Merge Cells"; Command = c => Cmd.MergeSelectedCells(c); } }
    public class PageBackgroundRibbonPageGroup : RibbonPageGroup { public PageBackgroundRibbonPageGroup() { Text = "Page Background"; } }
    public class PageLayoutRibbonPage : RibbonPage { public PageLayoutRibbonPage() { Text = "Page Layout"; } }
    public class PageSetupRibbonPageGroup : RibbonPageGroup { public PageSetupRibbonPageGroup() { Text = "Page Setup"; } }
    public class PagesRibbonPageGroup : RibbonPageGroup { public PagesRibbonPageGroup() { Text = "Pages"; } }
    public class ParagraphRibbonPageGroup : RibbonPageGroup { public ParagraphRibbonPageGroup() { Text = "Paragraph"; } }
    public class PasteItem : RichEditCommandBarButtonItem { public PasteItem() { Caption = "Paste"; Command = c => c.Paste(); } }
    /// <summary>
    /// Does an ordinary paste, whereas DevExpress opens the Paste Special dialog to choose the
    /// format.
    /// </summary>
    public class PasteSpecialItem : RichEditCommandBarButtonItem { public PasteSpecialItem() { Caption = "Paste Special"; Command = c => c.Paste(); } }
    public class PrintItem : RichEditCommandBarButtonItem { public PrintItem() { Caption = "Print"; Command = c => c.ShowPrintDialog(); } }
    public class PrintPreviewItem : RichEditCommandBarButtonItem { public PrintPreviewItem() { Caption = "Print Preview"; Command = c => c.ShowPrintPreview(); } }
    public class QuickPrintItem : RichEditCommandBarButtonItem { public QuickPrintItem() { Caption = "Quick Print"; Command = c => c.Print(); } }
    public class RedoItem : RichEditCommandBarButtonItem { public RedoItem() { Caption = "Redo"; Command = c => c.Redo(); } }
    public class RemoveSpacingAfterParagraphItem : RichEditCommandBarButtonItem { public RemoveSpacingAfterParagraphItem() { Caption = "Remove Space After Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingAfter = 0f); } }
    public class RemoveSpacingBeforeParagraphItem : RichEditCommandBarButtonItem { public RemoveSpacingBeforeParagraphItem() { Caption = "Remove Space Before Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingBefore = 0f); } }
    /// <summary>
    /// Replaces every hit at once after two prompts, whereas the DevExpress Find and Replace dialog
    /// can also replace hits one at a time.
    /// </summary>
    public class ReplaceItem : RichEditCommandBarButtonItem { public ReplaceItem() { Caption = "Replace"; Command = c => Cmd.Replace(c); } }
    public class ResetTableCellsAllBordersItem : RichEditCommandBarButtonItem { public ResetTableCellsAllBordersItem() { Caption = "No Border"; Command = c => Cmd.ClearBorders(c); } }
    public class RtlDecreaseIndentItem : RichEditCommandBarButtonItem { public RtlDecreaseIndentItem() { Caption = "Decrease Indent (RTL)"; Command = c => Cmd.Paras(c, p => p.RightIndent = Math.Max(0f, (p.RightIndent ?? 0f) - Cmd.HalfInch(c))); } }
    public class RtlIncreaseIndentItem : RichEditCommandBarButtonItem { public RtlIncreaseIndentItem() { Caption = "Increase Indent (RTL)"; Command = c => Cmd.Paras(c, p => p.RightIndent = (p.RightIndent ?? 0f) + Cmd.HalfInch(c)); } }
    public class RtlToggleBulletedListItem : RichEditCommandBarCheckItem { public RtlToggleBulletedListItem() { Caption = "RTL Bulleted List"; Command = c => Cmd.ToggleList(c, NumberingType.Bullet, true); State = c => Cmd.InList(c, NumberingType.Bullet); } }
    public class RtlToggleMultiLevelListItem : RichEditCommandBarCheckItem { public RtlToggleMultiLevelListItem() { Caption = "RTL MultiLevel List"; Command = c => Cmd.ToggleList(c, NumberingType.MultiLevel, true); State = c => Cmd.InList(c, NumberingType.MultiLevel); } }
    public class RtlToggleNumberingListItem : RichEditCommandBarCheckItem { public RtlToggleNumberingListItem() { Caption = "RTL Numbering List"; Command = c => Cmd.ToggleList(c, NumberingType.Simple, true); State = c => Cmd.InList(c, NumberingType.Simple); } }
    public class SelectTableCellItem : RichEditCommandBarButtonItem { public SelectTableCellItem() { Caption = "Select Cell"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = cell.Range); } }
    public class SelectTableColumnItem : RichEditCommandBarButtonItem { public SelectTableColumnItem() { Caption = "Select Column"; Command = c => Cmd.SelectColumn(c); } }
    public class SelectTableElementsItem : RichEditCommandBarSubItem { public SelectTableElementsItem() { Caption = "Select"; } }
    public class SelectTableItem : RichEditCommandBarButtonItem { public SelectTableItem() { Caption = "Select Table"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = t.Range); } }
    public class SelectTableRowItem : RichEditCommandBarButtonItem { public SelectTableRowItem() { Caption = "Select Row"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = r.Range); } }
    public class SetDoubleParagraphSpacingItem : RichEditCommandBarCheckItem { public SetDoubleParagraphSpacingItem() { Caption = "2.0"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Double); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Double); } }
    public class SetFloatingObjectBehindTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectBehindTextWrapTypeItem() { Caption = "Behind Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.BehindText); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.BehindText); } }
    public class SetFloatingObjectBottomCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomCenterAlignmentItem() { Caption = "Bottom Center Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Center, ShapeVerticalAlignment.Bottom); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Center && i.VAlign == ShapeVerticalAlignment.Bottom); } }
    public class SetFloatingObjectBottomLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomLeftAlignmentItem() { Caption = "Bottom Left Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Left, ShapeVerticalAlignment.Bottom); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Left && i.VAlign == ShapeVerticalAlignment.Bottom); } }
    public class SetFloatingObjectBottomRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomRightAlignmentItem() { Caption = "Bottom Right Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Right, ShapeVerticalAlignment.Bottom); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Right && i.VAlign == ShapeVerticalAlignment.Bottom); } }
    public class SetFloatingObjectInFrontOfTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectInFrontOfTextWrapTypeItem() { Caption = "In Front Of Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.InFrontOfText); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.InFrontOfText); } }
    public class SetFloatingObjectInlineTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectInlineTextWrapTypeItem() { Caption = "Inline Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.InLineWithText); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.InLineWithText); } }
    public class SetFloatingObjectMiddleCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleCenterAlignmentItem() { Caption = "Middle Center Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Center, ShapeVerticalAlignment.Center); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Center && i.VAlign == ShapeVerticalAlignment.Center); } }
    public class SetFloatingObjectMiddleLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleLeftAlignmentItem() { Caption = "Middle Left Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Left, ShapeVerticalAlignment.Center); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Left && i.VAlign == ShapeVerticalAlignment.Center); } }
    public class SetFloatingObjectMiddleRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleRightAlignmentItem() { Caption = "Middle Right Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Right, ShapeVerticalAlignment.Center); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Right && i.VAlign == ShapeVerticalAlignment.Center); } }
    public class SetFloatingObjectSquareTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectSquareTextWrapTypeItem() { Caption = "Square Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.Square); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.Square); } }
    public class SetFloatingObjectThroughTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectThroughTextWrapTypeItem() { Caption = "Through Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.Through); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.Through); } }
    public class SetFloatingObjectTightTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectTightTextWrapTypeItem() { Caption = "Tight Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.Tight); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.Tight); } }
    public class SetFloatingObjectTopAndBottomTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopAndBottomTextWrapTypeItem() { Caption = "Top And Bottom Text Wrap Type"; Command = c => Cmd.Wrap(c, TextWrappingType.TopAndBottom); State = c => Cmd.ShapeState(c, i => i.Wrap == TextWrappingType.TopAndBottom); } }
    public class SetFloatingObjectTopCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopCenterAlignmentItem() { Caption = "Top Center Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Center, ShapeVerticalAlignment.Top); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Center && i.VAlign == ShapeVerticalAlignment.Top); } }
    public class SetFloatingObjectTopLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopLeftAlignmentItem() { Caption = "Top Left Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Left, ShapeVerticalAlignment.Top); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Left && i.VAlign == ShapeVerticalAlignment.Top); } }
    public class SetFloatingObjectTopRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopRightAlignmentItem() { Caption = "Top Right Alignment"; Command = c => Cmd.Place(c, ShapeHorizontalAlignment.Right, ShapeVerticalAlignment.Top); State = c => Cmd.ShapeState(c, i => i.HAlign == ShapeHorizontalAlignment.Right && i.VAlign == ShapeVerticalAlignment.Top); } }
    public class SetHyphenateDocumentAutomaticItem : RichEditCommandBarCheckItem { public SetHyphenateDocumentAutomaticItem() { Caption = "Automatic"; Command = c => Cmd.Settings(c, st => st.AutoHyphenation = true); State = c => Cmd.M(c).Settings.AutoHyphenation; } }
    public class SetHyphenateDocumentNoneItem : RichEditCommandBarCheckItem { public SetHyphenateDocumentNoneItem() { Caption = "None"; Command = c => Cmd.Settings(c, st => st.AutoHyphenation = false); State = c => !Cmd.M(c).Settings.AutoHyphenation; } }
    public class SetLandscapePageOrientationItem : RichEditCommandBarCheckItem { public SetLandscapePageOrientationItem() { Caption = "Landscape"; Command = c => Cmd.Landscape(c, true); State = c => Cmd.IsLandscape(c); } }
    public class SetModerateSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetModerateSectionPageMarginsItem() { Caption = "Moderate"; Command = c => Cmd.Margins(c, 1f, 1f, 0.75f, 0.75f); } }
    public class SetNarrowSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetNarrowSectionPageMarginsItem() { Caption = "Narrow"; Command = c => Cmd.Margins(c, 0.5f, 0.5f, 0.5f, 0.5f); } }
    public class SetNormalSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetNormalSectionPageMarginsItem() { Caption = "Normal"; Command = c => Cmd.Margins(c, 1f, 1f, 1f, 1f); } }
    public class SetPortraitPageOrientationItem : RichEditCommandBarCheckItem { public SetPortraitPageOrientationItem() { Caption = "Portrait"; Command = c => Cmd.Landscape(c, false); State = c => !Cmd.IsLandscape(c); } }
    public class SetSectionLineNumberingContinuousItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingContinuousItem() { Caption = "Continuous"; Command = c => Cmd.Section(c, s => s.LineNumbering = 1); State = c => Cmd.SectionAt(c).LineNumbering == 1; } }
    public class SetSectionLineNumberingNoneItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingNoneItem() { Caption = "None"; Command = c => Cmd.Section(c, s => s.LineNumbering = 0); State = c => Cmd.SectionAt(c).LineNumbering == 0; } }
    public class SetSectionLineNumberingRestartNewPageItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingRestartNewPageItem() { Caption = "Restart New Page"; Command = c => Cmd.Section(c, s => s.LineNumbering = 2); State = c => Cmd.SectionAt(c).LineNumbering == 2; } }
    public class SetSectionLineNumberingRestartNewSectionItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingRestartNewSectionItem() { Caption = "Restart New Section"; Command = c => Cmd.Section(c, s => s.LineNumbering = 3); State = c => Cmd.SectionAt(c).LineNumbering == 3; } }
    public class SetSectionOneColumnItem : RichEditCommandBarCheckItem { public SetSectionOneColumnItem() { Caption = "One"; Command = c => Cmd.Section(c, s => s.Columns = 1); State = c => Cmd.SectionAt(c).Columns == 1; } }
    public class SetSectionThreeColumnsItem : RichEditCommandBarCheckItem { public SetSectionThreeColumnsItem() { Caption = "Three"; Command = c => Cmd.Section(c, s => s.Columns = 3); State = c => Cmd.SectionAt(c).Columns == 3; } }
    public class SetSectionTwoColumnsItem : RichEditCommandBarCheckItem { public SetSectionTwoColumnsItem() { Caption = "Two"; Command = c => Cmd.Section(c, s => s.Columns = 2); State = c => Cmd.SectionAt(c).Columns == 2; } }
    public class SetSesquialteralParagraphSpacingItem : RichEditCommandBarCheckItem { public SetSesquialteralParagraphSpacingItem() { Caption = "1.5"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Sesquialteral); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Sesquialteral); } }
    public class SetSingleParagraphSpacingItem : RichEditCommandBarCheckItem { public SetSingleParagraphSpacingItem() { Caption = "1.0"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Single); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Single); } }
    public class SetWideSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetWideSectionPageMarginsItem() { Caption = "Wide"; Command = c => Cmd.Margins(c, 1f, 1f, 2f, 2f); } }
    public class ShowColumnsSetupFormItem : RichEditCommandBarButtonItem { public ShowColumnsSetupFormItem() { Caption = "More Columns..."; Command = c => Cmd.ColumnsOptions(c); } }
    public class ShowDeleteTableCellsFormItem : RichEditCommandBarButtonItem { public ShowDeleteTableCellsFormItem() { Caption = "Delete Cells..."; Command = c => Cmd.DeleteCellsDialog(c); } }
    public class ShowDocumentPropertiesFormItem : RichEditCommandBarButtonItem { public ShowDocumentPropertiesFormItem() { Caption = "Document Properties"; Command = c => Cmd.DocumentProperties(c); } }
    public class ShowHyphenationOptionsFormItem : RichEditCommandBarButtonItem { public ShowHyphenationOptionsFormItem() { Caption = "Hyphenation Options..."; Command = c => Cmd.HyphenationOptions(c); } }
    public class ShowLineNumberingFormItem : RichEditCommandBarButtonItem { public ShowLineNumberingFormItem() { Caption = "Line Numbering Options..."; Command = c => Cmd.LineNumberingOptions(c); } }
    public class ShowLineSpacingFormItem : RichEditCommandBarButtonItem { public ShowLineSpacingFormItem() { Caption = "Line Spacing Options..."; Command = c => Cmd.AskLineSpacing(c); } }
    public class ShowPageMarginsSetupFormItem : RichEditCommandBarButtonItem { public ShowPageMarginsSetupFormItem() { Caption = "Custom Margins..."; Command = c => Cmd.AskMargins(c); } }
    public class ShowSplitTableCellsForm : RichEditCommandBarButtonItem { public ShowSplitTableCellsForm() { Caption = "Split Cells"; Command = c => Cmd.SplitCellsDialog(c); } }
    public class ShowTableOptionsFormItem : RichEditCommandBarButtonItem { public ShowTableOptionsFormItem() { Caption = "Cell Margins"; Command = c => Cmd.CellMarginsDialog(c); } }
    public class ShowTablePropertiesFormItem : RichEditCommandBarButtonItem { public ShowTablePropertiesFormItem() { Caption = "Properties"; Command = c => Cmd.TablePropertiesDialog(c); } }
    public class SplitTableItem : RichEditCommandBarButtonItem { public SplitTableItem() { Caption = "Split Table"; Command = c => Cmd.InTable(c, (t, r, cell, d) => Cmd.M(c).Main.SplitTable(t.T, r.Index)); } }
    public class StylesRibbonPageGroup : RibbonPageGroup { public StylesRibbonPageGroup() { Text = "Styles"; } }
    /// <summary>
    /// The view items only change ActiveViewType, which the box does not act on, whereas DevExpress
    /// switches the document's layout.
    /// </summary>
    public class SwitchToDraftViewItem : RichEditCommandBarCheckItem { public SwitchToDraftViewItem() { Caption = "Draft View"; Command = c => c.ActiveViewType = RichEditViewType.Draft; State = c => c.ActiveViewType == RichEditViewType.Draft; } }
    public class SwitchToPrintLayoutViewItem : RichEditCommandBarCheckItem { public SwitchToPrintLayoutViewItem() { Caption = "Print Layout"; Command = c => c.ActiveViewType = RichEditViewType.PrintLayout; State = c => c.ActiveViewType == RichEditViewType.PrintLayout; } }
    public class SwitchToSimpleViewItem : RichEditCommandBarCheckItem { public SwitchToSimpleViewItem() { Caption = "Simple View"; Command = c => c.ActiveViewType = RichEditViewType.Simple; State = c => c.ActiveViewType == RichEditViewType.Simple; } }
    public class SymbolsRibbonPageGroup : RibbonPageGroup { public SymbolsRibbonPageGroup() { Text = "Symbols"; } }
    public class TableAlignmentRibbonPageGroup : RibbonPageGroup { public TableAlignmentRibbonPageGroup() { Text = "Alignment"; } }
    public class TableCellSizeRibbonPageGroup : RibbonPageGroup { public TableCellSizeRibbonPageGroup() { Text = "Cell Size"; } }
    public class TableDesignRibbonPage : RibbonPage { public TableDesignRibbonPage() { Text = "Design"; } }
    public class TableDrawBordersRibbonPageGroup : RibbonPageGroup { public TableDrawBordersRibbonPageGroup() { Text = "Draw Borders"; } }
    public class TableLayoutRibbonPage : RibbonPage { public TableLayoutRibbonPage() { Text = "Layout"; } }
    public class TableMergeRibbonPageGroup : RibbonPageGroup { public TableMergeRibbonPageGroup() { Text = "Merge"; } }
    public class TableRowsAndColumnsRibbonPageGroup : RibbonPageGroup { public TableRowsAndColumnsRibbonPageGroup() { Text = "Rows & Columns"; } }
    public class TableStyleOptionsRibbonPageGroup : RibbonPageGroup { public TableStyleOptionsRibbonPageGroup() { Text = "Style Options"; } }
    public class TableStylesRibbonPageGroup : RibbonPageGroup { public TableStylesRibbonPageGroup() { Text = "Styles"; } }
    public class TableTableRibbonPageGroup : RibbonPageGroup { public TableTableRibbonPageGroup() { Text = "Table"; } }
    public class TableToolsRibbonPageCategory : RichEditRibbonPageCategory { public TableToolsRibbonPageCategory() { Text = "Table Tools"; } }
    public class TablesRibbonPageGroup : RibbonPageGroup { public TablesRibbonPageGroup() { Text = "Tables"; } }
    public class TextRibbonPageGroup : RibbonPageGroup { public TextRibbonPageGroup() { Text = "Text"; } }
    public class ToggleBandedColumnsItem : RichEditCommandBarCheckItem { public ToggleBandedColumnsItem() { Caption = "Banded Columns"; Command = c => Cmd.Look(c, t => t.LookBandedColumns = !t.LookBandedColumns); State = c => Cmd.LookState(c, t => t.LookBandedColumns); } }
    public class ToggleBandedRowsItem : RichEditCommandBarCheckItem { public ToggleBandedRowsItem() { Caption = "Banded Rows"; Command = c => Cmd.Look(c, t => t.LookBandedRows = !t.LookBandedRows); State = c => Cmd.LookState(c, t => t.LookBandedRows); } }
    public class ToggleBulletedListItem : RichEditCommandBarCheckItem { public ToggleBulletedListItem() { Caption = "Bullets"; Command = c => Cmd.ToggleList(c, NumberingType.Bullet, false); State = c => Cmd.InList(c, NumberingType.Bullet); } }
    public class ToggleDifferentFirstPageItem : RichEditCommandBarCheckItem { public ToggleDifferentFirstPageItem() { Caption = "Different First Page"; Command = c => { foreach (var s in c.Document.Sections) s.DifferentFirstPage = !s.DifferentFirstPage; }; State = c => c.Document.Sections.Count > 0 && c.Document.Sections[0].DifferentFirstPage; } }
    public class ToggleDifferentOddAndEvenPagesItem : RichEditCommandBarCheckItem { public ToggleDifferentOddAndEvenPagesItem() { Caption = "Different Odd & Even Pages"; Command = c => Cmd.Settings(c, st => st.EvenAndOddHeaders = !st.EvenAndOddHeaders); State = c => Cmd.M(c).Settings.EvenAndOddHeaders; } }
    public class ToggleFirstColumnItem : RichEditCommandBarCheckItem { public ToggleFirstColumnItem() { Caption = "First Column"; Command = c => Cmd.Look(c, t => t.LookFirstColumn = !t.LookFirstColumn); State = c => Cmd.LookState(c, t => t.LookFirstColumn); } }
    public class ToggleFirstRowItem : RichEditCommandBarCheckItem { public ToggleFirstRowItem() { Caption = "Header Row"; Command = c => Cmd.Look(c, t => t.LookFirstRow = !t.LookFirstRow); State = c => Cmd.LookState(c, t => t.LookFirstRow); } }
    public class ToggleFontBoldItem : RichEditCommandBarCheckItem { public ToggleFontBoldItem() { Caption = "Bold"; Command = c => Cmd.Chars(c, p => p.Bold = !(p.Bold ?? false)); State = c => Cmd.CharState(c, p => p.Bold == true); } }
    public class ToggleFontDoubleStrikeoutItem : RichEditCommandBarCheckItem { public ToggleFontDoubleStrikeoutItem() { Caption = "Double Strikethrough"; Command = c => Cmd.Chars(c, p => p.Strikeout = p.Strikeout == StrikeoutType.Double ? StrikeoutType.None : StrikeoutType.Double); State = c => Cmd.CharState(c, p => p.Strikeout == StrikeoutType.Double); } }
    public class ToggleFontDoubleUnderlineItem : RichEditCommandBarCheckItem { public ToggleFontDoubleUnderlineItem() { Caption = "Double Underline"; Command = c => Cmd.Chars(c, p => p.Underline = p.Underline == UnderlineType.Double ? UnderlineType.None : UnderlineType.Double); State = c => Cmd.CharState(c, p => p.Underline == UnderlineType.Double); } }
    public class ToggleFontItalicItem : RichEditCommandBarCheckItem { public ToggleFontItalicItem() { Caption = "Italic"; Command = c => Cmd.Chars(c, p => p.Italic = !(p.Italic ?? false)); State = c => Cmd.CharState(c, p => p.Italic == true); } }
    public class ToggleFontStrikeoutItem : RichEditCommandBarCheckItem { public ToggleFontStrikeoutItem() { Caption = "Strikethrough"; Command = c => Cmd.Chars(c, p => p.Strikeout = p.Strikeout == StrikeoutType.Single ? StrikeoutType.None : StrikeoutType.Single); State = c => Cmd.CharState(c, p => p.Strikeout == StrikeoutType.Single); } }
    public class ToggleFontSubscriptItem : RichEditCommandBarCheckItem { public ToggleFontSubscriptItem() { Caption = "Subscript"; Command = c => Cmd.Chars(c, p => { bool on = !(p.Subscript ?? false); p.Subscript = on; if (on) p.Superscript = false; }); State = c => Cmd.CharState(c, p => p.Subscript == true); } }
    public class ToggleFontSuperscriptItem : RichEditCommandBarCheckItem { public ToggleFontSuperscriptItem() { Caption = "Superscript"; Command = c => Cmd.Chars(c, p => { bool on = !(p.Superscript ?? false); p.Superscript = on; if (on) p.Subscript = false; }); State = c => Cmd.CharState(c, p => p.Superscript == true); } }
    public class ToggleFontUnderlineItem : RichEditCommandBarCheckItem { public ToggleFontUnderlineItem() { Caption = "Underline"; Command = c => Cmd.Chars(c, p => p.Underline = p.Underline == UnderlineType.Single ? UnderlineType.None : UnderlineType.Single); State = c => Cmd.CharState(c, p => p.Underline == UnderlineType.Single); } }
    public class ToggleLastColumnItem : RichEditCommandBarCheckItem { public ToggleLastColumnItem() { Caption = "Last Column"; Command = c => Cmd.Look(c, t => t.LookLastColumn = !t.LookLastColumn); State = c => Cmd.LookState(c, t => t.LookLastColumn); } }
    public class ToggleLastRowItem : RichEditCommandBarCheckItem { public ToggleLastRowItem() { Caption = "Total Row"; Command = c => Cmd.Look(c, t => t.LookLastRow = !t.LookLastRow); State = c => Cmd.LookState(c, t => t.LookLastRow); } }
    public class ToggleLinkToPreviousItem : RichEditCommandBarCheckItem { public ToggleLinkToPreviousItem() { Caption = "Link to Previous"; Command = c => Cmd.ToggleLinkToPrevious(c); State = c => Cmd.IsLinkedToPrevious(c); } }
    public class ToggleMultiLevelListItem : RichEditCommandBarCheckItem { public ToggleMultiLevelListItem() { Caption = "Multilevel List"; Command = c => Cmd.ToggleList(c, NumberingType.MultiLevel, false); State = c => Cmd.InList(c, NumberingType.MultiLevel); } }
    public class ToggleNumberingListItem : RichEditCommandBarCheckItem { public ToggleNumberingListItem() { Caption = "Numbering"; Command = c => Cmd.ToggleList(c, NumberingType.Simple, false); State = c => Cmd.InList(c, NumberingType.Simple); } }
    public class ToggleParagraphAlignmentArabicJustifyGroupItem : RichEditCommandBarSubItem { public ToggleParagraphAlignmentArabicJustifyGroupItem() { Caption = "Justify"; } }
    public class ToggleParagraphAlignmentArabicJustifyItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentArabicJustifyItem() { Caption = "Justify (Arabic)"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentCenterItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentCenterItem() { Caption = "Center"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Center); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Center); } }
    /// <summary>
    /// DevExpress gives this command its own Distribute alignment. This stub sets Justify, so this
    /// item and every other justify-style item show as checked together.
    /// </summary>
    public class ToggleParagraphAlignmentDistributeItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentDistributeItem() { Caption = "Distributed"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyHighItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyHighItem() { Caption = "Justify High"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyItem() { Caption = "Justify"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyLowItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyLowItem() { Caption = "Justify Low"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyMediumItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyMediumItem() { Caption = "Justify Medium"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentLeftItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentLeftItem() { Caption = "Align Left"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Left); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Left); } }
    public class ToggleParagraphAlignmentRightItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentRightItem() { Caption = "Align Right"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Right); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Right); } }
    /// <summary>
    /// Sets plain Justify, whereas DevExpress applies its ThaiDistribute alignment.
    /// </summary>
    public class ToggleParagraphAlignmentThaiDistributeItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentThaiDistributeItem() { Caption = "Thai Distributed"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphLeftToRightItem : RichEditCommandBarCheckItem { public ToggleParagraphLeftToRightItem() { Caption = "Left-to-Right"; Command = c => Cmd.ParaFmts(c, f => f.RightToLeft = false); State = c => Cmd.ParaFmtState(c, f => f.RightToLeft != true); } }
    public class ToggleParagraphRightToLeftItem : RichEditCommandBarCheckItem { public ToggleParagraphRightToLeftItem() { Caption = "Right-to-Left"; Command = c => Cmd.ParaFmts(c, f => f.RightToLeft = true); State = c => Cmd.ParaFmtState(c, f => f.RightToLeft == true); } }
    public class ToggleParagraphSuppressLineNumbersItem : RichEditCommandBarCheckItem { public ToggleParagraphSuppressLineNumbersItem() { Caption = "Suppress for Current Paragraph"; Command = c => { bool on = !Cmd.ParaFmtState(c, f => f.SuppressLineNumbers == true); Cmd.ParaFmts(c, f => f.SuppressLineNumbers = on); }; State = c => Cmd.ParaFmtState(c, f => f.SuppressLineNumbers == true); } }
    /// <summary>
    /// Only flips the stored visibility, because no ruler appears in this stub as it does in
    /// DevExpress.
    /// </summary>
    public class ToggleShowHorizontalRulerItem : RichEditCommandBarCheckItem { public ToggleShowHorizontalRulerItem() { Caption = "Horizontal Ruler"; Command = c => Cmd.ToggleRuler(c.Options.HorizontalRuler); State = c => c.Options.HorizontalRuler.Visibility != RichEditRulerVisibility.Hidden; } }
    /// <summary>
    /// Only flips the stored option, because this stub draws no grid lines for borderless tables as
    /// DevExpress does.
    /// </summary>
    public class ToggleShowTableGridLinesItem : RichEditCommandBarCheckItem { public ToggleShowTableGridLinesItem() { Caption = "View Gridlines"; Command = c => c.Options.TableOptions.GridLines = c.Options.TableOptions.GridLines == RichEditTableGridLinesVisibility.Hidden ? RichEditTableGridLinesVisibility.Visible : RichEditTableGridLinesVisibility.Hidden; State = c => c.Options.TableOptions.GridLines != RichEditTableGridLinesVisibility.Hidden; } }
    public class ToggleShowVerticalRulerItem : RichEditCommandBarCheckItem { public ToggleShowVerticalRulerItem() { Caption = "Vertical Ruler"; Command = c => Cmd.ToggleRuler(c.Options.VerticalRuler); State = c => c.Options.VerticalRuler.Visibility != RichEditRulerVisibility.Hidden; } }
    public class ToggleShowWhitespaceItem : RichEditCommandBarCheckItem { public ToggleShowWhitespaceItem() { Caption = "Show/Hide ¶"; Command = c => c.ShowMarks = !c.ShowMarks; State = c => c.ShowMarks; } }
    public class ToggleTableAutoFitContentsItem : RichEditCommandBarButtonItem { public ToggleTableAutoFitContentsItem() { Caption = "AutoFit Contents"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.TableLayout = TableLayoutType.Autofit); } }
    public class ToggleTableAutoFitItem : RichEditCommandBarSubItem { public ToggleTableAutoFitItem() { Caption = "AutoFit"; } }
    public class ToggleTableAutoFitWindowItem : RichEditCommandBarButtonItem { public ToggleTableAutoFitWindowItem() { Caption = "AutoFit Window"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { t.TableLayout = TableLayoutType.Autofit; t.SetPreferredWidth(5000, WidthType.FiftiethsOfPercent); }); } }
    /// <summary>
    /// No State is given to this or the other border toggles. Their check marks flip on every
    /// click, whatever the borders now are, whereas DevExpress checks them by the selected cells'
    /// actual borders.
    /// </summary>
    public class ToggleTableCellsAllBordersItem : RichEditCommandBarCheckItem { public ToggleTableCellsAllBordersItem() { Caption = "All Borders"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.All); } }
    public class ToggleTableCellsBottomBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsBottomBorderItem() { Caption = "Bottom Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Bottom); } }
    public class ToggleTableCellsBottomCenterAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsBottomCenterAlignmentItem() { Caption = "Align Bottom Center"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Bottom, ParagraphAlignment.Center); } }
    public class ToggleTableCellsBottomLeftAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsBottomLeftAlignmentItem() { Caption = "Align Bottom Left"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Bottom, ParagraphAlignment.Left); } }
    public class ToggleTableCellsBottomRightAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsBottomRightAlignmentItem() { Caption = "Align Bottom Right"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Bottom, ParagraphAlignment.Right); } }
    public class ToggleTableCellsInsideBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsInsideBorderItem() { Caption = "Inside Borders"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Inside); } }
    public class ToggleTableCellsInsideHorizontalBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsInsideHorizontalBorderItem() { Caption = "Inside Horizontal Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.InsideHorizontal); } }
    public class ToggleTableCellsInsideVerticalBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsInsideVerticalBorderItem() { Caption = "Inside Vertical Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.InsideVertical); } }
    public class ToggleTableCellsLeftBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsLeftBorderItem() { Caption = "Left Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Left); } }
    public class ToggleTableCellsMiddleCenterAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsMiddleCenterAlignmentItem() { Caption = "Align Middle Center"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Center, ParagraphAlignment.Center); } }
    public class ToggleTableCellsMiddleLeftAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsMiddleLeftAlignmentItem() { Caption = "Align Middle Left"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Center, ParagraphAlignment.Left); } }
    public class ToggleTableCellsMiddleRightAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsMiddleRightAlignmentItem() { Caption = "Align Middle Right"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Center, ParagraphAlignment.Right); } }
    public class ToggleTableCellsOutsideBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsOutsideBorderItem() { Caption = "Outside Borders"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Outside); } }
    public class ToggleTableCellsRightBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsRightBorderItem() { Caption = "Right Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Right); } }
    public class ToggleTableCellsTopBorderItem : RichEditCommandBarCheckItem { public ToggleTableCellsTopBorderItem() { Caption = "Top Border"; Command = c => Cmd.ToggleBorders(c, Cmd.Edge.Top); } }
    public class ToggleTableCellsTopCenterAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsTopCenterAlignmentItem() { Caption = "Align Top Center"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Top, ParagraphAlignment.Center); } }
    public class ToggleTableCellsTopLeftAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsTopLeftAlignmentItem() { Caption = "Align Top Left"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Top, ParagraphAlignment.Left); } }
    public class ToggleTableCellsTopRightAlignmentItem : RichEditCommandBarButtonItem { public ToggleTableCellsTopRightAlignmentItem() { Caption = "Align Top Right"; Command = c => Cmd.AlignCells(c, TableCellVerticalAlignment.Top, ParagraphAlignment.Right); } }
    public class ToggleTableFixedColumnWidthItem : RichEditCommandBarButtonItem { public ToggleTableFixedColumnWidthItem() { Caption = "Fixed Column Width"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.TableLayout = TableLayoutType.Fixed); } }
    public class ToggleTextCaseItem : RichEditCommandBarButtonItem { public ToggleTextCaseItem() { Caption = "tOGGLE cASE"; Command = c => Cmd.ChangeText(c, s => new string(s.Select(ch => char.IsUpper(ch) ? char.ToLower(ch) : char.ToUpper(ch)).ToArray())); } }
    public class UndoItem : RichEditCommandBarButtonItem { public UndoItem() { Caption = "Undo"; Command = c => c.Undo(); } }
    public class ZoomInItem : RichEditCommandBarButtonItem { public ZoomInItem() { Caption = "Zoom In"; Command = c => Cmd.Zoom(c, +0.1f); } }
    public class ZoomOutItem : RichEditCommandBarButtonItem { public ZoomOutItem() { Caption = "Zoom Out"; Command = c => Cmd.Zoom(c, -0.1f); } }
}

namespace DevExpress.XtraRichEdit.UI
{
    /// <summary>The commands the items run, each through the RichEditControl's document API.</summary>
    internal static class Cmd
    {
        static readonly float[] Sizes = { 8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72 };

        public static void Chars(RichEditControl c, Action<CharacterProperties> act)
        {
            var d = c.Document;
            var cp = d.BeginUpdateCharacters(d.Selection);
            try { act(cp); } finally { d.EndUpdateCharacters(cp); }
        }
        public static bool CharState(RichEditControl c, Func<CharacterProperties, bool> test)
        {
            var d = c.Document;
            var cp = d.BeginUpdateCharacters(d.Selection);
            try { return test(cp); } finally { d.EndUpdateCharacters(cp); }
        }
        public static void Paras(RichEditControl c, Action<ParagraphProperties> act)
        {
            var d = c.Document;
            var pp = d.BeginUpdateParagraphs(d.Selection);
            try { act(pp); } finally { d.EndUpdateParagraphs(pp); }
        }
        public static bool ParaState(RichEditControl c, Func<ParagraphProperties, bool> test)
        {
            var d = c.Document;
            var pp = d.BeginUpdateParagraphs(d.Selection);
            try { return test(pp); } finally { d.EndUpdateParagraphs(pp); }
        }

        /// <summary>The next standard font size up (dir 1) or down (dir -1).</summary>
        public static float NextSize(float? size, int dir)
        {
            float s = size ?? 11f;
            if (dir > 0) { foreach (var x in Sizes) if (x > s) return x; return s + 10; }
            for (int i = Sizes.Length - 1; i >= 0; i--) if (Sizes[i] < s) return Sizes[i];
            return Math.Max(1, s - 1);
        }

        /// <summary>One inch in the document's current unit.</summary>
        static float Inch(RichEditControl c)
        {
            switch (c.Document.Unit)
            {
                case DevExpress.Office.DocumentUnit.Inch: return 1f;
                case DevExpress.Office.DocumentUnit.Millimeter: return 25.4f;
                case DevExpress.Office.DocumentUnit.Centimeter: return 2.54f;
                case DevExpress.Office.DocumentUnit.Point: return 72f;
                default: return 300f;
            }
        }
        public static float HalfInch(RichEditControl c) => Inch(c) / 2f;
        public static float Points(RichEditControl c, float pt) => Inch(c) * pt / 72f;

        public static void PickColor(Action<Color> use)
        {
            using (var dlg = new ColorDialog { FullOpen = true })
                if (dlg.ShowDialog() == DialogResult.OK) use(dlg.Color);
        }

        /// <summary>Replaces the selected text with its changed form and keeps it selected.</summary>
        public static void ChangeText(RichEditControl c, Func<string, string> change)
        {
            var d = c.Document;
            var r = d.Selection;
            var s = d.GetText(r);
            if (string.IsNullOrEmpty(s)) return;
            var cp = d.BeginUpdateCharacters(d.CreateRange(r.Start, 1));
            string font = cp.FontName; float? size = cp.FontSize; bool? bold = cp.Bold, italic = cp.Italic;
            d.EndUpdateCharacters(cp);
            var nr = d.Replace(r, change(s));
            var np = d.BeginUpdateCharacters(nr);
            if (font != null) np.FontName = font; if (size != null) np.FontSize = size; if (bold != null) np.Bold = bold; if (italic != null) np.Italic = italic;
            d.EndUpdateCharacters(np);
            d.Selection = nr;
        }

        public static void InsertAtCaret(RichEditControl c, string text)
        {
            var d = c.Document;
            d.InsertText(d.CaretPosition, text);
        }

        public static void InsertTable(RichEditControl c)
        {
            int rows = 2, cols = 2;
            if (!AskTableSize(ref rows, ref cols)) return;
            var d = c.Document;
            d.Tables.Create(d.CaretPosition, rows, cols);
        }

        public static void InsertPicture(RichEditControl c)
        {
            using (var dlg = new OpenFileDialog { Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.tif;*.tiff|All files|*.*" })
            {
                if (dlg.ShowDialog() != DialogResult.OK) return;
                var d = c.Document;
                d.Images.Insert(d.CaretPosition, DocumentImageSource.FromFile(dlg.FileName));
            }
        }

        /// <summary>Sets every section's margins, given in inches.</summary>
        public static void Margins(RichEditControl c, float top, float bottom, float left, float right)
        {
            float k = Inch(c);
            foreach (var s in c.Document.Sections)
            {
                s.Margins.Top = top * k; s.Margins.Bottom = bottom * k;
                s.Margins.Left = left * k; s.Margins.Right = right * k;
            }
        }
        public static void Landscape(RichEditControl c, bool landscape) { foreach (var s in c.Document.Sections) s.Page.Landscape = landscape; }
        public static bool IsLandscape(RichEditControl c) => c.Document.Sections.Count > 0 && c.Document.Sections[0].Page.Landscape;

        public static void Zoom(RichEditControl c, float delta)
        {
            float z = c.ActiveView.ZoomFactor + delta;
            c.ActiveView.ZoomFactor = Math.Max(0.1f, Math.Min(5f, z));
        }

        public static void Find(RichEditControl c)
        {
            string what = Ask("Find", "Find what:", "");
            if (string.IsNullOrEmpty(what)) return;
            var d = c.Document;
            var hits = d.FindAll(what, SearchOptions.None);
            if (hits.Length == 0) { MessageBox.Show("The search item was not found.", "Find"); return; }
            int from = d.Selection.Start.ToInt() + d.Selection.Length;
            var next = hits.FirstOrDefault(h => h.Start.ToInt() >= from) ?? hits[0];
            d.Selection = next;
        }

        public static void Replace(RichEditControl c)
        {
            string what = Ask("Replace", "Find what:", "");
            if (string.IsNullOrEmpty(what)) return;
            string with = Ask("Replace", "Replace with:", "");
            if (with == null) return;
            int n = c.Document.ReplaceAll(what, with, SearchOptions.None);
            MessageBox.Show(n + " replacement(s) made.", "Replace");
        }

        /// <summary>Turns the selection into a link to the address the user gives.</summary>
        public static void InsertHyperlink(RichEditControl c)
        {
            var d = c.Document;
            var r = d.Selection;
            string url = Ask("Insert Hyperlink", "Address:", "http://");
            if (string.IsNullOrEmpty(url)) return;
            if (r.Length == 0) r = d.InsertText(d.CaretPosition, url);
            d.Hyperlinks.Create(r).NavigateUri = url;
        }

        /// <summary>The table cell that holds the given position, or null.</summary>
        static TableCell CellAt(Document d, int pos)
        {
            foreach (var t in d.Tables)
                foreach (var row in t.Rows)
                    foreach (var cell in row.Cells)
                    {
                        var r = cell.Range;
                        if (pos >= r.Start.ToInt() && pos < r.Start.ToInt() + r.Length) return cell;
                    }
            return null;
        }

        /// <summary>Runs a table command on the table, row and cell at the caret (nothing outside a table).</summary>
        public static void InTable(RichEditControl c, Action<Table, TableRow, TableCell, Document> act)
        {
            var d = c.Document;
            var cell = CellAt(d, d.Selection.Start.ToInt());
            if (cell == null) return;
            act(cell.Table, cell.Row, cell, d);
        }

        /// <summary>The cells the selection touches (the caret's cell when nothing is selected).</summary>
        public static void ForSelectedCells(RichEditControl c, Action<TableCell> act)
        {
            var col = ColumnCells(c);
            if (col != null) { foreach (var cell in col) act(cell); return; }
            var d = c.Document;
            var sel = d.Selection;
            int s0 = sel.Start.ToInt(), s1 = s0 + sel.Length;
            var cells = new List<TableCell>();
            foreach (var t in d.Tables)
                foreach (var row in t.Rows)
                    foreach (var cell in row.Cells)
                    {
                        var r = cell.Range; int a = r.Start.ToInt(), b = a + r.Length;
                        if (sel.Length == 0 ? (s0 >= a && s0 < b) : (a < s1 && b > s0)) cells.Add(cell);
                    }
            foreach (var cell in cells) act(cell);
        }

        public static void AlignCells(RichEditControl c, TableCellVerticalAlignment v, ParagraphAlignment h)
        {
            ForSelectedCells(c, cell =>
            {
                cell.VerticalAlignment = v;
                var d = c.Document;
                var pp = d.BeginUpdateParagraphs(cell.ContentRange);
                pp.Alignment = h;
                d.EndUpdateParagraphs(pp);
            });
        }

        [Flags] public enum Edge { None = 0, Top = 1, Bottom = 2, Left = 4, Right = 8, InsideHorizontal = 16, InsideVertical = 32, Inside = 48, Outside = 64, All = Inside | Outside }

        /// <summary>The sides of each selected cell that the given edges stand for, judged by its selected neighbours.</summary>
        static List<(TableCell cell, TableBorder border)> BordersFor(RichEditControl c, Edge edges)
        {
            var cells = new List<TableCell>();
            ForSelectedCells(c, cells.Add);
            bool Sel(TableCell x, int dr, int dc)
            {
                int r = x.Row.Index + dr, col = x.Index + dc;
                return cells.Any(o => o.Table.Equals(x.Table) && o.Row.Index == r && o.Index == col);
            }
            var res = new List<(TableCell, TableBorder)>();
            foreach (var x in cells)
            {
                // a side on the selection's rim is an outside border, one shared with a selected cell an inside border
                void Side(bool neighbour, Edge single, Edge inside, TableBorder b)
                {
                    bool want = neighbour ? (edges & inside) != 0 : (edges & (single | Edge.Outside)) != 0;
                    if (want) res.Add((x, b));
                }
                Side(Sel(x, -1, 0), Edge.Top, Edge.InsideHorizontal, x.Borders.Top);
                Side(Sel(x, 1, 0), Edge.Bottom, Edge.InsideHorizontal, x.Borders.Bottom);
                Side(Sel(x, 0, -1), Edge.Left, Edge.InsideVertical, x.Borders.Left);
                Side(Sel(x, 0, 1), Edge.Right, Edge.InsideVertical, x.Borders.Right);
            }
            return res;
        }

        /// <summary>Draws the given borders of the selected cells, or clears them when all are drawn already.</summary>
        public static void ToggleBorders(RichEditControl c, Edge edges)
        {
            var list = BordersFor(c, edges);
            if (list.Count == 0) return;
            bool allOn = list.All(x => x.border.LineStyle != TableBorderLineStyle.None && x.border.LineStyle != TableBorderLineStyle.Nil);
            var pen = St(c);
            foreach (var (_, b) in list) { b.LineStyle = allOn ? TableBorderLineStyle.None : (TableBorderLineStyle)pen.PenStyle; if (!allOn) b.B.Width = pen.PenWidth; }
        }

        public static void ClearBorders(RichEditControl c)
        {
            foreach (var (_, b) in BordersFor(c, Edge.All)) b.LineStyle = TableBorderLineStyle.None;
        }

        /// <summary>Merges the cells from the selection's first to its last cell (same table).</summary>
        public static void MergeSelectedCells(RichEditControl c)
        {
            var d = c.Document;
            var sel = d.Selection;
            var from = CellAt(d, sel.Start.ToInt());
            var to = CellAt(d, Math.Max(sel.Start.ToInt(), sel.Start.ToInt() + sel.Length - 1));
            if (from == null || to == null || from.Equals(to) || !from.Table.Equals(to.Table)) return;
            from.Table.MergeCells(from, to);
        }

        /// <summary>Lets the user write the first section's header (or footer) text.</summary>
        public static void EditHeaderFooter(RichEditControl c, bool header) { EditHeaderFooter(c, header, M(c).Sections.IndexOf(SectionAt(c))); }
        public static void EditHeaderFooter(RichEditControl c, bool header, int index)
        {
            var d = c.Document;
            if (index < 0 || index >= d.Sections.Count) return;
            var st = St(c); st.HfSection = index; st.HfHeader = header;
            var section = d.Sections[index];
            var sub = header ? section.BeginUpdateHeader() : section.BeginUpdateFooter();
            try
            {
                string text = Ask((header ? "Header" : "Footer") + (d.Sections.Count > 1 ? " - Section " + (index + 1) : ""), header ? "Header text:" : "Footer text:", sub.GetText(sub.Range));
                if (text == null) return;
                sub.Delete(sub.Range);
                sub.AppendText(text);
            }
            finally { if (header) section.EndUpdateHeader(sub); else section.EndUpdateFooter(sub); }
        }

        /// <summary>Asks for a line spacing multiple (e.g. 1.15) and gives it to the selected paragraphs.</summary>
        public static void AskLineSpacing(RichEditControl c)
        {
            string v = Ask("Line Spacing", "Line spacing (multiple):", "1.0");
            if (v == null || !float.TryParse(v, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var m) || m <= 0) return;
            Paras(c, p => { p.LineSpacingType = ParagraphLineSpacing.Multiple; p.LineSpacingMultiplier = m; });
        }

        /// <summary>Asks for the four page margins in inches (top, bottom, left, right).</summary>
        public static void AskMargins(RichEditControl c)
        {
            var d = c.Document;
            if (d.Sections.Count == 0) return;
            float k = Inch(c);
            var m = d.Sections[0].Margins;
            string cur = string.Join("; ", new[] { m.Top, m.Bottom, m.Left, m.Right }.Select(x => (x / k).ToString("0.##", System.Globalization.CultureInfo.InvariantCulture)));
            string v = Ask("Page Margins", "Top; Bottom; Left; Right (inches):", cur);
            if (v == null) return;
            var parts = v.Split(';').Select(x => float.TryParse(x.Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var f) ? f : -1f).ToArray();
            if (parts.Length != 4 || parts.Any(x => x < 0)) return;
            Margins(c, parts[0], parts[1], parts[2], parts[3]);
        }

        // ------------------------------------------------------------ state kept per control
        internal sealed class CtlState
        {
            public BorderLineStyle PenStyle = BorderLineStyle.Single; public float PenWidth = 0.5f; // points
            public TableM ColTable; public int ColIndex = -1, ColStart = -1, ColLength = -1; // a selected table column
            public int HfSection = -1; public bool HfHeader = true; // the header/footer last edited
        }
        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<RichEditControl, CtlState> states = new System.Runtime.CompilerServices.ConditionalWeakTable<RichEditControl, CtlState>();
        static CtlState St(RichEditControl c) => states.GetOrCreateValue(c);

        internal static DocModel M(RichEditControl c) => c.H.Model;

        /// <summary>A number at the start of an editor's value ("1.5 pt" gives 1.5); -1 when there is none.</summary>
        public static float Number(object v)
        {
            var s = new string((Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture) ?? "").TrimStart().TakeWhile(ch => char.IsDigit(ch) || ch == '.' || ch == ',').ToArray()).Replace(',', '.');
            return float.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var f) ? f : -1f;
        }

        /// <summary>A line weight in points: a number value counts twentieths of a point (the editors' EditValue, 20 = 1 pt), a text such as "1.5 pt" points.</summary>
        public static float Weight(object v) { return v is string || v == null ? Number(v) : Convert.ToSingle(v) / 20f; }

        public static void Settings(RichEditControl c, Action<DocSettings> act) { act(M(c).Settings); M(c).Changed(); }
        public static void PageColor(RichEditControl c, Color col) { Settings(c, st => st.PageColor = col); c.BackColor = col; }

        // ------------------------------------------------------------ pictures
        /// <summary>The pictures in the selection, else those of the caret's paragraph.</summary>
        static List<ImgData> Pictures(RichEditControl c)
        {
            var sel = c.Document.Selection; int s0 = sel.Start.ToInt(), s1 = s0 + sel.Length;
            var body = M(c).Main; var inSel = new List<ImgData>(); var inPara = new List<ImgData>(); int pos = 0;
            foreach (var p in body.Paras)
            {
                int ps = pos;
                foreach (var ch in p.Chars) { if (ch.Img != null && pos >= s0 && pos < Math.Max(s1, s0 + 1)) inSel.Add(ch.Img); pos++; }
                if (s0 >= ps && s0 <= pos) inPara.AddRange(p.Chars.Where(ch => ch.Img != null).Select(ch => ch.Img));
                pos++;
            }
            return inSel.Count > 0 ? inSel : inPara;
        }
        public static void Shapes(RichEditControl c, Action<ImgData> act) { var l = Pictures(c); foreach (var i in l) act(i); if (l.Count > 0) M(c).Changed(); }
        public static bool ShapeState(RichEditControl c, Func<ImgData, bool> test) { var l = Pictures(c); return l.Count > 0 && l.All(test); }
        public static void Wrap(RichEditControl c, TextWrappingType t) { Shapes(c, i => { i.Wrap = t; i.Floating = t != TextWrappingType.InLineWithText; }); }
        /// <summary>Places the pictures at a side/corner/middle of the page's text area (an inline picture becomes a floating one).</summary>
        public static void Place(RichEditControl c, ShapeHorizontalAlignment h, ShapeVerticalAlignment v)
        {
            Shapes(c, i => { i.HAlign = h; i.VAlign = v; i.OffsetX = i.OffsetY = 0; if (!i.Floating || i.Wrap == TextWrappingType.InLineWithText) { i.Floating = true; i.Wrap = TextWrappingType.Square; } });
        }
        /// <summary>Stacking order: 2 to the front, 1 one forward, -1 one backward, -2 to the back.</summary>
        public static void Order(RichEditControl c, int how)
        {
            var all = M(c).Main.Paras.SelectMany(p => p.Chars).Where(ch => ch.Img != null).Select(ch => ch.Img).ToList();
            if (all.Count == 0) return;
            int max = all.Max(i => i.Z), min = all.Min(i => i.Z);
            Shapes(c, i => { i.Z = how == 2 ? max + 1 : how == -2 ? min - 1 : i.Z + how; if (!i.Floating) { i.Floating = true; i.Wrap = TextWrappingType.InFrontOfText; } });
        }

        // ------------------------------------------------------------ paragraphs, lists, sections
        static List<Para> SelectedParas(RichEditControl c) { var sel = c.Document.Selection; return M(c).Main.ParasIn(sel.Start.ToInt(), sel.Length).ToList(); }
        public static void ParaFmts(RichEditControl c, Action<ParaFmt> act) { foreach (var p in SelectedParas(c)) { p.P = p.P.Clone(); act(p.P); } M(c).Changed(); }
        public static bool ParaFmtState(RichEditControl c, Func<ParaFmt, bool> test) { var l = SelectedParas(c); return l.Count > 0 && l.All(p => test(p.P)); }

        public static bool InList(RichEditControl c, NumberingType type) { return ParaFmtState(c, f => f.List != null && f.List.Abstract.NumberingType == type); }

        /// <summary>Puts the selected paragraphs in a new list of the given kind, or takes them out when they are all in one.</summary>
        public static void ToggleList(RichEditControl c, NumberingType type, bool rtl)
        {
            var m = M(c);
            if (InList(c, type)) { ParaFmts(c, f => f.List = null); return; }
            var an = new AbstractNumberingList(m) { Index = m.AbstractLists.Count, NumberingType = type };
            var formats = new[] { NumberingFormat.Decimal, NumberingFormat.LowerLetter, NumberingFormat.LowerRoman };
            var bullets = new[] { "\u2022", "o", "\u25AA" };
            for (int i = 0; i < an.Levels.Count; i++)
            {
                var l = an.Levels[i];
                if (type == NumberingType.Bullet) { l.NumberingFormat = NumberingFormat.Bullet; l.DisplayFormatString = bullets[i % 3]; }
                else { l.NumberingFormat = type == NumberingType.MultiLevel ? formats[i % 3] : NumberingFormat.Decimal; l.DisplayFormatString = "{0}."; }
            }
            m.AbstractLists.Add(an);
            var nl = new NumberingList { Abstract = an, Index = m.Lists.Count };
            m.Lists.Add(nl);
            ParaFmts(c, f => { f.List = nl; f.ListLevel = 0; if (rtl) f.RightToLeft = true; });
        }

        internal static SectionM SectionAt(RichEditControl c) { var d = c.Document; return d.GetSectionAt(d.CaretPosition).S; }
        public static void Section(RichEditControl c, Action<SectionM> act) { act(SectionAt(c)); M(c).Changed(); }

        /// <summary>Ends the section at the caret: the caret's paragraph is split there and a new section,
        /// set up as the current one and sharing its header and footer, starts with the second half.</summary>
        public static void InsertSection(RichEditControl c, SectionStartType type)
        {
            var d = c.Document; var m = M(c); var cur = SectionAt(c);
            int pos = d.CaretPosition.ToInt();
            m.Main.Locate(pos, out int pi, out _);
            if (m.Main.Paras[pi].Cell != null) return;
            m.BeginUpdate();
            try
            {
                m.Main.Insert(pos, "\r\n");
                var ns = cur.CopySetup(); ns.StartType = type; ns.Start = m.Main.Paras[pi + 1];
                ns.Header = cur.Header; ns.Footer = cur.Footer; ns.HeaderLinked = ns.FooterLinked = true;
                m.Sections.Insert(m.Sections.IndexOf(cur) + 1, ns);
                m.Changed();
            }
            finally { m.EndUpdate(); }
            d.CaretPosition = d.CreatePosition(pos + 1);
        }

        /// <summary>Starts a new paragraph at the caret that begins a new page.</summary>
        public static void InsertPageBreak(RichEditControl c)
        {
            var d = c.Document; var m = M(c);
            int pos = d.CaretPosition.ToInt();
            m.Main.Locate(pos, out int pi, out _);
            m.Main.Insert(pos, "\r\n");
            var np = m.Main.Paras[pi + 1];
            np.P = np.P.Clone(); np.P.PageBreakBefore = true;
            m.Changed();
            d.CaretPosition = d.CreatePosition(pos + 1);
        }

        public static void CloseHeaderFooter(RichEditControl c) { St(c).HfSection = -1; c.Focus(); }

        /// <summary>Edits the same kind of header/footer in the next (1) or previous (-1) section.</summary>
        public static void StepHeaderFooter(RichEditControl c, int dir)
        {
            var st = St(c); var m = M(c);
            int cur = st.HfSection >= 0 ? st.HfSection : m.Sections.IndexOf(SectionAt(c));
            int next = cur + dir;
            if (next < 0 || next >= m.Sections.Count) return;
            EditHeaderFooter(c, st.HfHeader, next);
        }

        public static bool IsLinkedToPrevious(RichEditControl c)
        {
            var st = St(c); var m = M(c); var s = st.HfSection >= 0 && st.HfSection < m.Sections.Count ? m.Sections[st.HfSection] : SectionAt(c);
            return m.Sections.IndexOf(s) > 0 && (st.HfHeader ? s.HeaderLinked : s.FooterLinked);
        }

        /// <summary>Links the section's header (or footer) to the previous section's, or gives it a copy of its own.</summary>
        public static void ToggleLinkToPrevious(RichEditControl c)
        {
            var st = St(c); var m = M(c); var s = st.HfSection >= 0 && st.HfSection < m.Sections.Count ? m.Sections[st.HfSection] : SectionAt(c);
            int i = m.Sections.IndexOf(s); if (i <= 0) return;
            var prev = m.Sections[i - 1];
            if (st.HfHeader) { if (s.HeaderLinked) { s.Header = CopyBody(m, prev.Header); s.HeaderLinked = false; } else { s.Header = prev.Header; s.HeaderLinked = true; } }
            else { if (s.FooterLinked) { s.Footer = CopyBody(m, prev.Footer); s.FooterLinked = false; } else { s.Footer = prev.Footer; s.FooterLinked = true; } }
            m.Changed();
        }
        static Body CopyBody(DocModel m, Body src)
        {
            var b = new Body(m);
            if (src == null) return b;
            b.Paras.Clear();
            foreach (var p in src.Paras) { var np = new Para { P = p.P.Clone(), Mark = p.Mark }; np.Chars.AddRange(p.Chars.Select(x => x.Copy())); b.Paras.Add(np); }
            if (b.Paras.Count == 0) b.Paras.Add(new Para());
            return b;
        }

        // ------------------------------------------------------------ insert
        public static void InsertBookmark(RichEditControl c)
        {
            var d = c.Document; var m = M(c); var sel = d.Selection;
            string name = Ask("Bookmark", "Bookmark name:", "");
            if (string.IsNullOrEmpty(name)) return;
            name = new string(name.Where(ch => char.IsLetterOrDigit(ch) || ch == '_').ToArray());
            if (name.Length == 0 || !char.IsLetter(name[0])) { MessageBox.Show("A bookmark name begins with a letter and holds only letters, digits and underscores.", "Bookmark"); return; }
            m.Settings.Bookmarks.RemoveAll(b => b.Name == name);
            var bm = new BookmarkM { Name = name };
            int s0 = sel.Start.ToInt(), s1 = s0 + sel.Length;
            m.Main.Locate(s0, out int pa, out int oa); m.Main.Locate(s1, out int pb, out int ob);
            var A = m.Main.Paras[pa]; var Bp = m.Main.Paras[pb];
            if (oa < A.Chars.Count) bm.Start = A.Chars[oa]; else bm.StartPara = A;
            if (ob < Bp.Chars.Count) bm.End = Bp.Chars[ob]; else bm.EndPara = Bp;
            m.Settings.Bookmarks.Add(bm);
            m.Changed();
        }

        /// <summary>Inserts the content of a document file (.docx, .rtf, .txt, .htm) at the caret.</summary>
        public static void InsertFileContent(RichEditControl c)
        {
            using (var dlg = new OpenFileDialog { Filter = "Documents|*.docx;*.rtf;*.txt;*.htm;*.html|All files|*.*" })
            {
                if (dlg.ShowDialog() != DialogResult.OK) return;
                var d = c.Document;
                d.InsertDocumentContent(d.CaretPosition, dlg.FileName, Serialization.FormatOf(dlg.FileName));
            }
        }

        static readonly string Symbols = "\u00A9\u00AE\u2122\u00B0\u00B1\u00D7\u00F7\u2022\u2026\u2013\u2014\u20AC\u00A3\u00A5\u00A2\u00A7\u00B6\u00BC\u00BD\u00BE\u00B2\u00B3\u00B5\u2264\u2265\u2260\u2248\u221E\u2190\u2191\u2192\u2193\u2194\u2713\u2717\u2605\u2606\u25CF\u25CB\u25A0\u25A1\u25B2\u25BC\u2660\u2663\u2665\u2666\u00AB\u00BB\u201C\u201D\u2018\u2019\u00BF\u00A1\u03B1\u03B2\u03B3\u03B4\u03C0\u03A3\u03A9";

        /// <summary>A grid of symbols; the one clicked goes in at the caret.</summary>
        public static void InsertSymbol(RichEditControl c)
        {
            string pick = null;
            using (var f = new Form { Text = "Symbol", FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(368, 300) })
            {
                var grid = new FlowLayoutPanel { Location = new Point(4, 4), Size = new Size(360, 256), AutoScroll = true };
                foreach (var ch in Symbols)
                {
                    var b = new Button { Text = ch.ToString(), Size = new Size(32, 32), Margin = new Padding(2), Font = new Font(FontFamily.GenericSansSerif, 12f) };
                    b.Click += (s, e) => { pick = ((Button)s).Text; f.DialogResult = DialogResult.OK; };
                    grid.Controls.Add(b);
                }
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(284, 266) };
                f.Controls.AddRange(new Control[] { grid, cancel }); f.CancelButton = cancel;
                if (f.ShowDialog() != DialogResult.OK || pick == null) return;
            }
            InsertAtCaret(c, pick);
        }

        /// <summary>A text box: a one-cell table with a border all round, holding the text the user gives.</summary>
        public static void InsertTextBox(RichEditControl c)
        {
            string text = Ask("Text Box", "Text:", "");
            if (text == null) return;
            var d = c.Document;
            var t = d.Tables.Create(d.CaretPosition, 1, 1);
            t.TableLayout = TableLayoutType.Fixed;
            foreach (var b in new[] { t.Borders.Left, t.Borders.Top, t.Borders.Right, t.Borders.Bottom }) b.LineStyle = TableBorderLineStyle.Single;
            if (text.Length > 0) d.InsertText(t[0, 0].Range.Start, text);
        }

        // ------------------------------------------------------------ document options
        public static void DocumentProperties(RichEditControl c)
        {
            var st = M(c).Settings;
            var fields = new[] { ("Title:", st.Title), ("Subject:", st.Subject), ("Author:", st.Author), ("Keywords:", st.Keywords), ("Comments:", st.Description) };
            var v = AskMany("Document Properties", fields);
            if (v == null) return;
            Settings(c, s => { s.Title = v[0]; s.Subject = v[1]; s.Author = v[2]; s.Keywords = v[3]; s.Description = v[4]; });
        }

        public static void HyphenationOptions(RichEditControl c)
        {
            bool? on = AskCheck("Hyphenation", "Automatically hyphenate document", M(c).Settings.AutoHyphenation);
            if (on != null) Settings(c, s => s.AutoHyphenation = on.Value);
        }

        public static void LineNumberingOptions(RichEditControl c)
        {
            var s = SectionAt(c);
            var modes = new[] { "None", "Continuous", "Restart each page", "Restart each section" };
            var v = AskChoice("Line Numbers", "Line numbering:", modes, s.LineNumbering, "Count by:", s.LineNumberingStep.ToString());
            if (v == null) return;
            int step = int.TryParse(v.Value.text, out var n) && n > 0 ? n : 1;
            Section(c, x => { x.LineNumbering = v.Value.index; x.LineNumberingStep = step; });
        }

        public static void ColumnsOptions(RichEditControl c)
        {
            string v = Ask("Columns", "Number of columns:", SectionAt(c).Columns.ToString());
            if (v == null || !int.TryParse(v.Trim(), out var n) || n < 1 || n > 45) return;
            Section(c, s => s.Columns = n);
        }

        public static void ToggleRuler(RulerOptions r) { r.Visibility = r.Visibility == RichEditRulerVisibility.Hidden ? RichEditRulerVisibility.Visible : RichEditRulerVisibility.Hidden; }

        // ------------------------------------------------------------ tables
        static TableM TableAtCaret(RichEditControl c)
        {
            TableM t = null;
            InTable(c, (tb, r, cell, d) => t = tb.T);
            return t;
        }
        public static void Look(RichEditControl c, Action<TableM> act) { var t = TableAtCaret(c); if (t == null) return; act(t); M(c).Changed(); }
        public static bool LookState(RichEditControl c, Func<TableM, bool> test) { var t = TableAtCaret(c); return t != null && test(t); }

        /// <summary>The pen the border commands draw with: its line style gives the selected cells' borders that style.</summary>
        public static void PenStyle(RichEditControl c, string name)
        {
            if (!Enum.TryParse<BorderLineStyle>((name ?? "").Replace(" ", ""), true, out var style)) return;
            St(c).PenStyle = style;
            ForSelectedCells(c, cell => { foreach (var b in new[] { cell.Borders.Top, cell.Borders.Bottom, cell.Borders.Left, cell.Borders.Right }) b.LineStyle = (TableBorderLineStyle)style; });
        }
        public static void PenWeight(RichEditControl c, float points)
        {
            St(c).PenWidth = points;
            ForSelectedCells(c, cell => { foreach (var i in Enumerable.Range(0, 4)) cell.C.Border(i).Width = points; });
            M(c).Changed();
        }

        /// <summary>Selects the caret's table column: the selection shows its first cell and the cell commands act on the whole column.</summary>
        public static void SelectColumn(RichEditControl c)
        {
            InTable(c, (t, r, cell, d) =>
            {
                var st = St(c); st.ColTable = t.T; st.ColIndex = cell.Index;
                var rg = t.Rows[0].Cells[Math.Min(cell.Index, t.Rows[0].Cells.Count - 1)].Range;
                d.Selection = rg; var sel = d.Selection; st.ColStart = sel.Start.ToInt(); st.ColLength = sel.Length;
            });
        }
        /// <summary>The cells of a column selected by SelectColumn, while that selection stands.</summary>
        static List<TableCell> ColumnCells(RichEditControl c)
        {
            var st = St(c); if (st.ColTable == null) return null;
            var sel = c.Document.Selection;
            if (sel.Start.ToInt() != st.ColStart || sel.Length != st.ColLength || st.ColTable.Rows.Count == 0) { st.ColTable = null; return null; }
            var t = new Table(c.Document, st.ColTable);
            return t.Rows.Where(r => st.ColIndex < r.Cells.Count).Select(r => r.Cells[st.ColIndex]).ToList();
        }

        public static void DeleteCellsDialog(RichEditControl c)
        {
            var v = AskChoice("Delete Cells", "Delete:", new[] { "Shift cells left", "Delete entire row", "Delete entire column" }, 0, null, null);
            if (v == null) return;
            InTable(c, (t, r, cell, d) =>
            {
                if (v.Value.index == 0) cell.Delete();
                else if (v.Value.index == 1) r.Delete();
                else { int i = cell.Index; foreach (var row in t.Rows) if (i < row.Cells.Count) row.Cells[i].Delete(); }
            });
        }

        /// <summary>Splits the caret's cell into columns (new cells beside it) and rows (new rows below, the row's other cells merged down over them).</summary>
        public static void SplitCellsDialog(RichEditControl c)
        {
            var v = AskMany("Split Cells", new[] { ("Number of columns:", "2"), ("Number of rows:", "1") });
            if (v == null || !int.TryParse(v[0], out var cols) || !int.TryParse(v[1], out var rows) || cols < 1 || rows < 1 || cols > 63 || rows > 63) return;
            InTable(c, (t, r, cell, d) =>
            {
                var m = M(c); var row = r.R; var cm = cell.C; int ci = row.Cells.IndexOf(cm);
                for (int k = 1; k < cols; k++) m.Main.InsertCell(row, ci, true);
                int last = ci + cols - 1;
                for (int k = 1; k < rows; k++)
                {
                    var nr = m.Main.InsertRow(row.Table, row.Table.Rows.IndexOf(row) + k - 1, true);
                    for (int x = 0; x < Math.Min(nr.Cells.Count, row.Cells.Count); x++)
                        if (x < ci || x > last) { if (row.Cells[x].VMerge == 0) row.Cells[x].VMerge = 1; nr.Cells[x].VMerge = 2; }
                }
                m.Changed();
            });
        }

        public static void CellMarginsDialog(RichEditControl c)
        {
            InTable(c, (t, r, cell, d) =>
            {
                float k = Inch(c);
                string F(float x) => (x / k).ToString("0.##", System.Globalization.CultureInfo.InvariantCulture);
                var v = AskMany("Table Options (inches)", new[] { ("Top:", F(t.TopPadding)), ("Bottom:", F(t.BottomPadding)), ("Left:", F(t.LeftPadding)), ("Right:", F(t.RightPadding)) });
                if (v == null) return;
                var n = v.Select(x => float.TryParse(x, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var f) ? f : -1f).ToArray();
                if (n.Any(x => x < 0)) return;
                t.TopPadding = n[0] * k; t.BottomPadding = n[1] * k; t.LeftPadding = n[2] * k; t.RightPadding = n[3] * k;
                M(c).Changed();
            });
        }

        public static void TablePropertiesDialog(RichEditControl c)
        {
            InTable(c, (t, r, cell, d) =>
            {
                string pct = t.PreferredWidthType == WidthType.FiftiethsOfPercent ? (t.PreferredWidth / 50f).ToString("0", System.Globalization.CultureInfo.InvariantCulture) : "";
                var v = AskChoice("Table Properties", "Alignment:", new[] { "Left", "Center", "Right" }, Math.Min(2, (int)t.TableAlignment), "Preferred width (% of page, empty = auto):", pct);
                if (v == null) return;
                t.TableAlignment = (TableRowAlignment)v.Value.index;
                if (string.IsNullOrWhiteSpace(v.Value.text)) t.SetPreferredWidth(0, WidthType.Auto);
                else if (float.TryParse(v.Value.text.Trim().TrimEnd('%'), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var p) && p > 0 && p <= 100) t.SetPreferredWidth(p * 50f, WidthType.FiftiethsOfPercent);
            });
        }

        // ------------------------------------------------------------ galleries
        /// <summary>Lists the document's paragraph and character styles in the quick styles gallery.</summary>
        public static void FillStyleGallery(RichEditControl c, BaseGallery g)
        {
            if (g.Groups.Count == 0) g.Groups.Add(new GalleryItemGroup());
            var grp = g.Groups[0]; grp.Items.Clear();
            foreach (var s in M(c).Styles.Where(x => x.Name != null).OrderBy(x => !x.IsParagraph).ThenBy(x => x.Name))
                grp.Items.Add(new GalleryItem(null, s.Name, s.IsParagraph ? "Paragraph style" : "Character style") { Tag = (s.IsParagraph ? "P:" : "C:") + s.Name });
            for (int i = 1; i < g.Groups.Count; i++) g.Groups[i].Visible = false;
        }
        public static void ApplyStyle(RichEditControl c, string tag)
        {
            if (string.IsNullOrEmpty(tag) || tag.Length < 3) return;
            var d = c.Document; string name = tag.Substring(2);
            if (tag[0] == 'P') { var st = d.ParagraphStyles[name]; if (st != null) Paras(c, p => p.Style = st); }
            else { var st = d.CharacterStyles[name]; if (st != null) Chars(c, p => p.Style = st); }
        }

        static readonly string[] TableLooks = { "Table Grid", "Plain Table", "Grid with Shaded Header", "Header Line Only", "Banded Rows" };
        public static void FillTableStyleGallery(BaseGallery g)
        {
            if (g.Groups.Count == 0) g.Groups.Add(new GalleryItemGroup());
            var grp = g.Groups[0];
            if (grp.Items.Count == TableLooks.Length) return;
            grp.Items.Clear();
            foreach (var n in TableLooks) grp.Items.Add(new GalleryItem(null, n, "") { Tag = n });
        }
        /// <summary>Gives the caret's table the borders and shading the chosen look names.</summary>
        public static void ApplyTableLook(RichEditControl c, string look)
        {
            InTable(c, (t, r, cell, d) =>
            {
                var T = t.T; var m = M(c);
                bool grid = look != "Plain Table" && look != "Header Line Only";
                foreach (var b in T.Borders) { b.Style = grid ? BorderLineStyle.Single : BorderLineStyle.None; b.Color = Color.Black; b.Width = 0.5f; }
                for (int ri = 0; ri < T.Rows.Count; ri++)
                    foreach (var cm in T.Rows[ri].Cells)
                    {
                        cm.Borders = null;
                        cm.BackColor = look == "Grid with Shaded Header" && ri == 0 ? Color.FromArgb(217, 217, 217) : look == "Banded Rows" && ri % 2 == 1 ? Color.FromArgb(242, 242, 242) : Color.Empty;
                        if (look == "Header Line Only" && ri == 0) cm.Border(3).Style = BorderLineStyle.Single;
                    }
                T.Style = look; m.Changed();
            });
        }

        // ------------------------------------------------------------ small prompts
        /// <summary>Several labelled text boxes; the values, or null when cancelled.</summary>
        static string[] AskMany(string title, (string label, string value)[] fields)
        {
            using (var f = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(360, 30 * fields.Length + 50) })
            {
                var boxes = new List<TextBox>();
                for (int i = 0; i < fields.Length; i++)
                {
                    f.Controls.Add(new Label { Text = fields[i].label, Location = new Point(10, 12 + 30 * i), AutoSize = true });
                    var tb = new TextBox { Text = fields[i].value ?? "", Location = new Point(130, 10 + 30 * i), Width = 220 };
                    boxes.Add(tb); f.Controls.Add(tb);
                }
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(194, 30 * fields.Length + 16) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(275, 30 * fields.Length + 16) };
                f.Controls.AddRange(new Control[] { ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                return f.ShowDialog() == DialogResult.OK ? boxes.Select(b => b.Text).ToArray() : null;
            }
        }

        static bool? AskCheck(string title, string text, bool value)
        {
            using (var f = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(320, 80) })
            {
                var cb = new CheckBox { Text = text, Checked = value, Location = new Point(10, 10), AutoSize = true };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(154, 46) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(235, 46) };
                f.Controls.AddRange(new Control[] { cb, ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                return f.ShowDialog() == DialogResult.OK ? cb.Checked : (bool?)null;
            }
        }

        /// <summary>A list of choices and, where a label is given, a text box; null when cancelled.</summary>
        static (int index, string text)? AskChoice(string title, string prompt, string[] choices, int selected, string textLabel, string text)
        {
            using (var f = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(360, textLabel == null ? 90 : 150) })
            {
                f.Controls.Add(new Label { Text = prompt, Location = new Point(10, 12), AutoSize = true });
                var cb = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Location = new Point(10, 32), Width = 340 };
                cb.Items.AddRange(choices); cb.SelectedIndex = Math.Max(0, Math.Min(selected, choices.Length - 1));
                f.Controls.Add(cb);
                TextBox tb = null;
                if (textLabel != null)
                {
                    f.Controls.Add(new Label { Text = textLabel, Location = new Point(10, 64), AutoSize = true });
                    tb = new TextBox { Text = text ?? "", Location = new Point(10, 84), Width = 340 }; f.Controls.Add(tb);
                }
                int y = textLabel == null ? 58 : 116;
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(194, y) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(275, y) };
                f.Controls.AddRange(new Control[] { ok, cancel }); f.AcceptButton = ok; f.CancelButton = cancel;
                if (f.ShowDialog() != DialogResult.OK) return null;
                return (cb.SelectedIndex, tb?.Text ?? "");
            }
        }

        /// <summary>A small prompt; null when cancelled.</summary>
        static string Ask(string title, string prompt, string value)
        {
            using (var f = new Form { Text = title, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(320, 96) })
            {
                var lbl = new Label { Text = prompt, Location = new Point(10, 10), AutoSize = true };
                var txt = new TextBox { Text = value, Location = new Point(10, 30), Width = 300 };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(154, 62) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(235, 62) };
                f.Controls.AddRange(new Control[] { lbl, txt, ok, cancel });
                f.AcceptButton = ok; f.CancelButton = cancel;
                return f.ShowDialog() == DialogResult.OK ? txt.Text : null;
            }
        }

        static bool AskTableSize(ref int rows, ref int cols)
        {
            using (var f = new Form { Text = "Insert Table", FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, MinimizeBox = false, MaximizeBox = false, ClientSize = new Size(230, 110) })
            {
                var nc = new NumericUpDown { Minimum = 1, Maximum = 63, Value = cols, Location = new Point(130, 10), Width = 80 };
                var nr = new NumericUpDown { Minimum = 1, Maximum = 500, Value = rows, Location = new Point(130, 40), Width = 80 };
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(54, 76) };
                var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(135, 76) };
                f.Controls.AddRange(new Control[] { new Label { Text = "Number of columns:", Location = new Point(10, 12), AutoSize = true }, nc,
                    new Label { Text = "Number of rows:", Location = new Point(10, 42), AutoSize = true }, nr, ok, cancel });
                f.AcceptButton = ok; f.CancelButton = cancel;
                if (f.ShowDialog() != DialogResult.OK) return false;
                rows = (int)nr.Value; cols = (int)nc.Value;
                return true;
            }
        }
    }
}

namespace DevExpress.XtraRichEdit.Design
{
    /// <summary>The ribbon's font size box: a combo of the usual sizes.</summary>
    public class RepositoryItemRichEditFontSizeEdit : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemRichEditFontSizeEdit()
        {
            foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72 }) Items.Add(s.ToString());
        }
        public RichEditControl Control { get; set; }
    }
}

namespace DevExpress.XtraRichEdit.Forms.Design
{
    /// <summary>The border line styles the table pen can take.</summary>
    public class RepositoryItemBorderLineStyle : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemBorderLineStyle() { foreach (var n in new[] { "Single", "Double", "Dotted", "Dashed", "DotDash", "DotDotDash", "Thick", "Triple", "None" }) Items.Add(n); }
        public RichEditControl Control { get; set; }
    }
    /// <summary>Line weights in points.</summary>
    public class RepositoryItemBorderLineWeight : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RepositoryItemBorderLineWeight() { foreach (var n in new[] { "0.25 pt", "0.5 pt", "0.75 pt", "1 pt", "1.5 pt", "2.25 pt", "3 pt", "4.5 pt", "6 pt" }) Items.Add(n); }
        public RichEditControl Control { get; set; }
    }
    public class RepositoryItemFloatingObjectOutlineWeight : RepositoryItemBorderLineWeight { }
}
