// Stands in for the DevExpress WinForms controls: DevExpress.XtraRichEdit.UI, the ready-made bar and
// ribbon items (pages, groups, commands) bound to a RichEditControl through a RichEditBarController
// or a page category's Control. A click runs the item's command on the bound control through the
// RichEdit stand-in's public members; items whose command that stand-in cannot carry out are shown
// disabled. Also the ribbon's font size and border editors (XtraRichEdit.Design / Forms.Design).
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
        internal override void OnClick(BarItemLink link) { base.OnClick(link); if (Control != null && Command != null) Command(Control); }
    }

    public class RichEditCommandBarCheckItem : BarCheckItem, IRichEditCommandItem
    {
        internal Action<RichEditControl> Command;
        internal Func<RichEditControl, bool> State;
        public RichEditControl Control { get; set; }
        internal override void OnClick(BarItemLink link)
        {
            if (Control == null || Command == null) return;
            Command(Control);
            Checked = State != null ? State(Control) : !Checked;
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
    public class ChangeFloatingObjectFillColorItem : RichEditCommandBarButtonItem { public ChangeFloatingObjectFillColorItem() { Caption = "Shape Fill"; Enabled = false; } }
    public class ChangeFloatingObjectOutlineColorItem : RichEditCommandBarButtonItem { public ChangeFloatingObjectOutlineColorItem() { Caption = "Shape Outline"; Enabled = false; } }
    public class ChangeFloatingObjectOutlineWeightItem : RichEditCommandBarEditItem { public ChangeFloatingObjectOutlineWeightItem() { Caption = "Shape Outline Weight"; Enabled = false; } }
    public class ChangeFloatingObjectTextWrapTypeItem : RichEditCommandBarSubItem { public ChangeFloatingObjectTextWrapTypeItem() { Caption = "Wrap Text"; } }
    public class ChangeFontColorItem : RichEditCommandBarButtonItem { public ChangeFontColorItem() { Caption = "Font Color"; Command = c => Cmd.PickColor(col => Cmd.Chars(c, p => p.ForeColor = col)); } }
    public class ChangeFontHighlightColorItem : RichEditCommandBarButtonItem { public ChangeFontHighlightColorItem() { Caption = "Text Highlight Color"; Command = c => Cmd.PickColor(col => Cmd.Chars(c, p => p.HighlightColor = col)); } }
    public class ChangeFontNameItem : RichEditCommandBarEditItem { public ChangeFontNameItem() { Caption = "Font"; Apply = (c, v) => Cmd.Chars(c, p => p.FontName = Convert.ToString(v)); } }
    public class ChangeFontSizeItem : RichEditCommandBarEditItem { public ChangeFontSizeItem() { Caption = "Font Size"; Apply = (c, v) => { if (float.TryParse(Convert.ToString(v), out var f) && f > 0) Cmd.Chars(c, p => p.FontSize = f); }; } }
    public class ChangeHyphenationOptionsItem : RichEditCommandBarSubItem { public ChangeHyphenationOptionsItem() { Caption = "Hyphenation"; } }
    public class ChangePageColorItem : RichEditCommandBarButtonItem { public ChangePageColorItem() { Caption = "Page Color"; Enabled = false; } }
    public class ChangeParagraphBackColorItem : RichEditCommandBarButtonItem { public ChangeParagraphBackColorItem() { Caption = "Shading"; Command = c => Cmd.PickColor(col => Cmd.Paras(c, p => p.BackColor = col)); } }
    public class ChangeParagraphLineSpacingItem : RichEditCommandBarSubItem { public ChangeParagraphLineSpacingItem() { Caption = "Line Spacing"; } }
    public class ChangeSectionColumnsItem : RichEditCommandBarSubItem { public ChangeSectionColumnsItem() { Caption = "Columns"; } }
    public class ChangeSectionLineNumberingItem : RichEditCommandBarSubItem { public ChangeSectionLineNumberingItem() { Caption = "Line Numbers"; } }
    public class ChangeSectionPageMarginsItem : RichEditCommandBarSubItem { public ChangeSectionPageMarginsItem() { Caption = "Margins"; } }
    public class ChangeSectionPageOrientationItem : RichEditCommandBarSubItem { public ChangeSectionPageOrientationItem() { Caption = "Orientation"; } }
    public class ChangeSectionPaperKindItem : RichEditCommandBarSubItem { public ChangeSectionPaperKindItem() { Caption = "Size"; } }
    public class ChangeTableBorderColorItem : RichEditCommandBarButtonItem { public ChangeTableBorderColorItem() { Caption = "Pen Color"; Command = c => Cmd.PickColor(col => Cmd.ForSelectedCells(c, cell => { cell.Borders.Top.LineColor = col; cell.Borders.Bottom.LineColor = col; cell.Borders.Left.LineColor = col; cell.Borders.Right.LineColor = col; })); } }
    public class ChangeTableBorderLineStyleItem : RichEditCommandBarEditItem { public ChangeTableBorderLineStyleItem() { Caption = "Line Style"; Enabled = false; } }
    public class ChangeTableBorderLineWeightItem : RichEditCommandBarEditItem { public ChangeTableBorderLineWeightItem() { Caption = "Line Weight"; Enabled = false; } }
    public class ChangeTableBordersItem : RichEditCommandBarSubItem { public ChangeTableBordersItem() { Caption = "Borders"; } }
    public class ChangeTableCellsShadingItem : RichEditCommandBarButtonItem { public ChangeTableCellsShadingItem() { Caption = "Shading"; Command = c => Cmd.PickColor(col => Cmd.ForSelectedCells(c, cell => cell.BackgroundColor = col)); } }
    public class ChangeTextCaseItem : RichEditCommandBarSubItem { public ChangeTextCaseItem() { Caption = "Change Case"; } }
    public class ClearFormattingItem : RichEditCommandBarButtonItem { public ClearFormattingItem() { Caption = "Clear Formatting"; Command = c => Cmd.Chars(c, p => { p.Bold = false; p.Italic = false; p.Underline = UnderlineType.None; p.Strikeout = StrikeoutType.None; p.Superscript = false; p.Subscript = false; }); } }
    public class ClipboardRibbonPageGroup : RibbonPageGroup { public ClipboardRibbonPageGroup() { Text = "Clipboard"; } }
    public class ClosePageHeaderFooterItem : RichEditCommandBarButtonItem { public ClosePageHeaderFooterItem() { Caption = "Close Header and Footer"; Enabled = false; } }
    public class CommonRibbonPageGroup : RibbonPageGroup { public CommonRibbonPageGroup() { Text = "Common"; } }
    public class CopyItem : RichEditCommandBarButtonItem { public CopyItem() { Caption = "Copy"; Command = c => c.Copy(); } }
    public class CutItem : RichEditCommandBarButtonItem { public CutItem() { Caption = "Cut"; Command = c => c.Cut(); } }
    public class DecreaseIndentItem : RichEditCommandBarButtonItem { public DecreaseIndentItem() { Caption = "Decrease Indent"; Command = c => Cmd.Paras(c, p => p.LeftIndent = Math.Max(0f, (p.LeftIndent ?? 0f) - Cmd.HalfInch(c))); } }
    public class DeleteTableColumnsItem : RichEditCommandBarButtonItem { public DeleteTableColumnsItem() { Caption = "Delete Columns"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) if (i < row.Cells.Count) row.Cells[i].Delete(); }); } }
    public class DeleteTableElementsItem : RichEditCommandBarSubItem { public DeleteTableElementsItem() { Caption = "Delete"; } }
    public class DeleteTableItem : RichEditCommandBarButtonItem { public DeleteTableItem() { Caption = "Delete Table"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Tables.Remove(t)); } }
    public class DeleteTableRowsItem : RichEditCommandBarButtonItem { public DeleteTableRowsItem() { Caption = "Delete Rows"; Command = c => Cmd.InTable(c, (t, r, cell, d) => r.Delete()); } }
    public class EditPageFooterItem : RichEditCommandBarButtonItem { public EditPageFooterItem() { Caption = "Footer"; Command = c => Cmd.EditHeaderFooter(c, false); } }
    public class EditPageHeaderItem : RichEditCommandBarButtonItem { public EditPageHeaderItem() { Caption = "Header"; Command = c => Cmd.EditHeaderFooter(c, true); } }
    public class EditingRibbonPageGroup : RibbonPageGroup { public EditingRibbonPageGroup() { Text = "Editing"; } }
    public class EncryptDocumentItem : RichEditCommandBarButtonItem { public EncryptDocumentItem() { Caption = "Encrypt with Password"; Enabled = false; } }
    public class FileNewItem : RichEditCommandBarButtonItem { public FileNewItem() { Caption = "New"; Command = c => c.CreateNewDocument(); } }
    public class FileOpenItem : RichEditCommandBarButtonItem { public FileOpenItem() { Caption = "Open"; Command = c => c.LoadDocument(); } }
    public class FileRibbonPage : RibbonPage { public FileRibbonPage() { Text = "File"; } }
    public class FileSaveAsItem : RichEditCommandBarButtonItem { public FileSaveAsItem() { Caption = "Save As"; Command = c => c.SaveDocumentAs(); } }
    public class FileSaveItem : RichEditCommandBarButtonItem { public FileSaveItem() { Caption = "Save"; Command = c => c.SaveDocument(); } }
    public class FindItem : RichEditCommandBarButtonItem { public FindItem() { Caption = "Find"; Command = c => Cmd.Find(c); } }
    public class FloatingObjectBringForwardItem : RichEditCommandBarButtonItem { public FloatingObjectBringForwardItem() { Caption = "Bring Forward"; Enabled = false; } }
    public class FloatingObjectBringForwardSubItem : RichEditCommandBarSubItem { public FloatingObjectBringForwardSubItem() { Caption = "Bring to Front"; } }
    public class FloatingObjectBringInFrontOfTextItem : RichEditCommandBarButtonItem { public FloatingObjectBringInFrontOfTextItem() { Caption = "Bring in Front of Text"; Enabled = false; } }
    public class FloatingObjectBringToFrontItem : RichEditCommandBarButtonItem { public FloatingObjectBringToFrontItem() { Caption = "Bring to Front"; Enabled = false; } }
    public class FloatingObjectSendBackwardItem : RichEditCommandBarButtonItem { public FloatingObjectSendBackwardItem() { Caption = "Send Backward"; Enabled = false; } }
    public class FloatingObjectSendBackwardSubItem : RichEditCommandBarSubItem { public FloatingObjectSendBackwardSubItem() { Caption = "Send to Back"; } }
    public class FloatingObjectSendBehindTextItem : RichEditCommandBarButtonItem { public FloatingObjectSendBehindTextItem() { Caption = "Send Behind Text"; Enabled = false; } }
    public class FloatingObjectSendToBackItem : RichEditCommandBarButtonItem { public FloatingObjectSendToBackItem() { Caption = "Send to Back"; Enabled = false; } }
    public class FloatingPictureToolsArrangePageGroup : RibbonPageGroup { public FloatingPictureToolsArrangePageGroup() { Text = "Arrange"; } }
    public class FloatingPictureToolsFormatPage : RibbonPage { public FloatingPictureToolsFormatPage() { Text = "Format"; } }
    public class FloatingPictureToolsRibbonPageCategory : RichEditRibbonPageCategory { public FloatingPictureToolsRibbonPageCategory() { Text = "Picture Tools"; } }
    public class FloatingPictureToolsShapeStylesPageGroup : RibbonPageGroup { public FloatingPictureToolsShapeStylesPageGroup() { Text = "Shape Styles"; } }
    public class FontRibbonPageGroup : RibbonPageGroup { public FontRibbonPageGroup() { Text = "Font"; } }
    public class FontSizeDecreaseItem : RichEditCommandBarButtonItem { public FontSizeDecreaseItem() { Caption = "Shrink Font"; Command = c => Cmd.Chars(c, p => p.FontSize = Cmd.NextSize(p.FontSize, -1)); } }
    public class FontSizeIncreaseItem : RichEditCommandBarButtonItem { public FontSizeIncreaseItem() { Caption = "Grow Font"; Command = c => Cmd.Chars(c, p => p.FontSize = Cmd.NextSize(p.FontSize, +1)); } }
    public class GalleryChangeStyleItem : RibbonGalleryBarItem, IRichEditCommandItem { public RichEditControl Control { get; set; } public GalleryChangeStyleItem() { Caption = "Quick Styles"; Enabled = false; } }
    public class GalleryChangeTableStyleItem : GalleryChangeTableStyleItemBase { public GalleryChangeTableStyleItem() { Caption = "Table Styles"; Enabled = false; } }
    public class GoToNextHeaderFooterItem : RichEditCommandBarButtonItem { public GoToNextHeaderFooterItem() { Caption = "Show Next"; Enabled = false; } }
    public class GoToPageFooterItem : RichEditCommandBarButtonItem { public GoToPageFooterItem() { Caption = "Go to Footer"; Command = c => Cmd.EditHeaderFooter(c, false); } }
    public class GoToPageHeaderItem : RichEditCommandBarButtonItem { public GoToPageHeaderItem() { Caption = "Go to Header"; Command = c => Cmd.EditHeaderFooter(c, true); } }
    public class GoToPreviousHeaderFooterItem : RichEditCommandBarButtonItem { public GoToPreviousHeaderFooterItem() { Caption = "Show Previous"; Enabled = false; } }
    public class HeaderFooterRibbonPageGroup : RibbonPageGroup { public HeaderFooterRibbonPageGroup() { Text = "Header Footer"; } }
    public class HeaderFooterToolsDesignCloseRibbonPageGroup : RibbonPageGroup { public HeaderFooterToolsDesignCloseRibbonPageGroup() { Text = "Close"; } }
    public class HeaderFooterToolsDesignNavigationRibbonPageGroup : RibbonPageGroup { public HeaderFooterToolsDesignNavigationRibbonPageGroup() { Text = "Navigation"; } }
    public class HeaderFooterToolsDesignRibbonPage : RibbonPage { public HeaderFooterToolsDesignRibbonPage() { Text = "Design"; } }
    public class HeaderFooterToolsRibbonPageCategory : RichEditRibbonPageCategory { public HeaderFooterToolsRibbonPageCategory() { Text = "Header & Footer Tools"; } }
    public class HomeRibbonPage : RibbonPage { public HomeRibbonPage() { Text = "Home"; } }
    public class IllustrationsRibbonPageGroup : RibbonPageGroup { public IllustrationsRibbonPageGroup() { Text = "Illustrations"; } }
    public class IncreaseIndentItem : RichEditCommandBarButtonItem { public IncreaseIndentItem() { Caption = "Increase Indent"; Command = c => Cmd.Paras(c, p => p.LeftIndent = (p.LeftIndent ?? 0f) + Cmd.HalfInch(c)); } }
    public class InsertBookmarkItem : RichEditCommandBarButtonItem { public InsertBookmarkItem() { Caption = "Bookmark"; Enabled = false; } }
    public class InsertBreakItem : RichEditCommandBarSubItem { public InsertBreakItem() { Caption = "Breaks"; } }
    public class InsertColumnBreakItem : RichEditCommandBarButtonItem { public InsertColumnBreakItem() { Caption = "Column"; Enabled = false; } }
    public class InsertFloatingPictureItem : RichEditCommandBarButtonItem { public InsertFloatingPictureItem() { Caption = "Picture"; Command = c => Cmd.InsertPicture(c); } }
    public class InsertHyperlinkItem : RichEditCommandBarButtonItem { public InsertHyperlinkItem() { Caption = "Hyperlink"; Command = c => Cmd.InsertHyperlink(c); } }
    public class InsertObjectItem : RichEditCommandBarButtonItem { public InsertObjectItem() { Caption = "Object"; Enabled = false; } }
    public class InsertPageBreakItem : RichEditCommandBarButtonItem { public InsertPageBreakItem() { Caption = "Page"; Command = c => Cmd.InsertAtCaret(c, "\f"); } }
    public class InsertPageBreakItem2 : RichEditCommandBarButtonItem { public InsertPageBreakItem2() { Caption = "Page Break"; Command = c => Cmd.InsertAtCaret(c, "\f"); } }
    public class InsertPageCountItem : RichEditCommandBarButtonItem { public InsertPageCountItem() { Caption = "Page Count"; Command = c => c.Document.Fields.Create(c.Document.CaretPosition, "NUMPAGES"); } }
    public class InsertPageNumberItem : RichEditCommandBarButtonItem { public InsertPageNumberItem() { Caption = "Page Number"; Command = c => c.Document.Fields.Create(c.Document.CaretPosition, "PAGE"); } }
    public class InsertRibbonPage : RibbonPage { public InsertRibbonPage() { Text = "Insert"; } }
    public class InsertSectionBreakContinuousItem : RichEditCommandBarButtonItem { public InsertSectionBreakContinuousItem() { Caption = "Section (Continuous)"; Enabled = false; } }
    public class InsertSectionBreakEvenPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakEvenPageItem() { Caption = "Section (Even Page)"; Enabled = false; } }
    public class InsertSectionBreakNextPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakNextPageItem() { Caption = "Section (Next Page)"; Enabled = false; } }
    public class InsertSectionBreakOddPageItem : RichEditCommandBarButtonItem { public InsertSectionBreakOddPageItem() { Caption = "Section (Odd Page)"; Enabled = false; } }
    public class InsertSymbolItem : RichEditCommandBarButtonItem { public InsertSymbolItem() { Caption = "Symbol"; Enabled = false; } }
    public class InsertTableColumnToLeftItem : RichEditCommandBarButtonItem { public InsertTableColumnToLeftItem() { Caption = "Insert Left"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) row.Cells.InsertBefore(Math.Min(i, row.Cells.Count - 1)); }); } }
    public class InsertTableColumnToRightItem : RichEditCommandBarButtonItem { public InsertTableColumnToRightItem() { Caption = "Insert Right"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { int i = cell.Index; foreach (var row in t.Rows) row.Cells.InsertAfter(Math.Min(i, row.Cells.Count - 1)); }); } }
    public class InsertTableItem : RichEditCommandBarButtonItem { public InsertTableItem() { Caption = "Table"; Command = c => Cmd.InsertTable(c); } }
    public class InsertTableRowAboveItem : RichEditCommandBarButtonItem { public InsertTableRowAboveItem() { Caption = "Insert Above"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.Rows.InsertBefore(r.Index)); } }
    public class InsertTableRowBelowItem : RichEditCommandBarButtonItem { public InsertTableRowBelowItem() { Caption = "Insert Below"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.Rows.InsertAfter(r.Index)); } }
    public class InsertTextBoxItem : RichEditCommandBarButtonItem { public InsertTextBoxItem() { Caption = "Text Box"; Enabled = false; } }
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
    public class PasteSpecialItem : RichEditCommandBarButtonItem { public PasteSpecialItem() { Caption = "Paste Special"; Command = c => c.Paste(); } }
    public class PrintItem : RichEditCommandBarButtonItem { public PrintItem() { Caption = "Print"; Command = c => c.ShowPrintDialog(); } }
    public class PrintPreviewItem : RichEditCommandBarButtonItem { public PrintPreviewItem() { Caption = "Print Preview"; Command = c => c.ShowPrintPreview(); } }
    public class QuickPrintItem : RichEditCommandBarButtonItem { public QuickPrintItem() { Caption = "Quick Print"; Command = c => c.Print(); } }
    public class RedoItem : RichEditCommandBarButtonItem { public RedoItem() { Caption = "Redo"; Command = c => c.Redo(); } }
    public class RemoveSpacingAfterParagraphItem : RichEditCommandBarButtonItem { public RemoveSpacingAfterParagraphItem() { Caption = "Remove Space After Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingAfter = 0f); } }
    public class RemoveSpacingBeforeParagraphItem : RichEditCommandBarButtonItem { public RemoveSpacingBeforeParagraphItem() { Caption = "Remove Space Before Paragraph"; Command = c => Cmd.Paras(c, p => p.SpacingBefore = 0f); } }
    public class ReplaceItem : RichEditCommandBarButtonItem { public ReplaceItem() { Caption = "Replace"; Command = c => Cmd.Replace(c); } }
    public class ResetTableCellsAllBordersItem : RichEditCommandBarButtonItem { public ResetTableCellsAllBordersItem() { Caption = "No Border"; Command = c => Cmd.ClearBorders(c); } }
    public class RtlDecreaseIndentItem : RichEditCommandBarButtonItem { public RtlDecreaseIndentItem() { Caption = "Decrease Indent (RTL)"; Enabled = false; } }
    public class RtlIncreaseIndentItem : RichEditCommandBarButtonItem { public RtlIncreaseIndentItem() { Caption = "Increase Indent (RTL)"; Enabled = false; } }
    public class RtlToggleBulletedListItem : RichEditCommandBarCheckItem { public RtlToggleBulletedListItem() { Caption = "RTL Bulleted List"; Enabled = false; } }
    public class RtlToggleMultiLevelListItem : RichEditCommandBarCheckItem { public RtlToggleMultiLevelListItem() { Caption = "RTL MultiLevel List"; Enabled = false; } }
    public class RtlToggleNumberingListItem : RichEditCommandBarCheckItem { public RtlToggleNumberingListItem() { Caption = "RTL Numbering List"; Enabled = false; } }
    public class SelectTableCellItem : RichEditCommandBarButtonItem { public SelectTableCellItem() { Caption = "Select Cell"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = cell.Range); } }
    public class SelectTableColumnItem : RichEditCommandBarButtonItem { public SelectTableColumnItem() { Caption = "Select Column"; Enabled = false; } }
    public class SelectTableElementsItem : RichEditCommandBarSubItem { public SelectTableElementsItem() { Caption = "Select"; } }
    public class SelectTableItem : RichEditCommandBarButtonItem { public SelectTableItem() { Caption = "Select Table"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = t.Range); } }
    public class SelectTableRowItem : RichEditCommandBarButtonItem { public SelectTableRowItem() { Caption = "Select Row"; Command = c => Cmd.InTable(c, (t, r, cell, d) => d.Selection = r.Range); } }
    public class SetDoubleParagraphSpacingItem : RichEditCommandBarCheckItem { public SetDoubleParagraphSpacingItem() { Caption = "2.0"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Double); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Double); } }
    public class SetFloatingObjectBehindTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectBehindTextWrapTypeItem() { Caption = "Behind Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectBottomCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomCenterAlignmentItem() { Caption = "Bottom Center Alignment"; Enabled = false; } }
    public class SetFloatingObjectBottomLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomLeftAlignmentItem() { Caption = "Bottom Left Alignment"; Enabled = false; } }
    public class SetFloatingObjectBottomRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectBottomRightAlignmentItem() { Caption = "Bottom Right Alignment"; Enabled = false; } }
    public class SetFloatingObjectInFrontOfTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectInFrontOfTextWrapTypeItem() { Caption = "In Front Of Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectInlineTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectInlineTextWrapTypeItem() { Caption = "Inline Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectMiddleCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleCenterAlignmentItem() { Caption = "Middle Center Alignment"; Enabled = false; } }
    public class SetFloatingObjectMiddleLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleLeftAlignmentItem() { Caption = "Middle Left Alignment"; Enabled = false; } }
    public class SetFloatingObjectMiddleRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectMiddleRightAlignmentItem() { Caption = "Middle Right Alignment"; Enabled = false; } }
    public class SetFloatingObjectSquareTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectSquareTextWrapTypeItem() { Caption = "Square Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectThroughTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectThroughTextWrapTypeItem() { Caption = "Through Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectTightTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectTightTextWrapTypeItem() { Caption = "Tight Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectTopAndBottomTextWrapTypeItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopAndBottomTextWrapTypeItem() { Caption = "Top And Bottom Text Wrap Type"; Enabled = false; } }
    public class SetFloatingObjectTopCenterAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopCenterAlignmentItem() { Caption = "Top Center Alignment"; Enabled = false; } }
    public class SetFloatingObjectTopLeftAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopLeftAlignmentItem() { Caption = "Top Left Alignment"; Enabled = false; } }
    public class SetFloatingObjectTopRightAlignmentItem : RichEditCommandBarCheckItem { public SetFloatingObjectTopRightAlignmentItem() { Caption = "Top Right Alignment"; Enabled = false; } }
    public class SetHyphenateDocumentAutomaticItem : RichEditCommandBarCheckItem { public SetHyphenateDocumentAutomaticItem() { Caption = "Automatic"; Enabled = false; } }
    public class SetHyphenateDocumentNoneItem : RichEditCommandBarCheckItem { public SetHyphenateDocumentNoneItem() { Caption = "None"; Enabled = false; } }
    public class SetLandscapePageOrientationItem : RichEditCommandBarCheckItem { public SetLandscapePageOrientationItem() { Caption = "Landscape"; Command = c => Cmd.Landscape(c, true); State = c => Cmd.IsLandscape(c); } }
    public class SetModerateSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetModerateSectionPageMarginsItem() { Caption = "Moderate"; Command = c => Cmd.Margins(c, 1f, 1f, 0.75f, 0.75f); } }
    public class SetNarrowSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetNarrowSectionPageMarginsItem() { Caption = "Narrow"; Command = c => Cmd.Margins(c, 0.5f, 0.5f, 0.5f, 0.5f); } }
    public class SetNormalSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetNormalSectionPageMarginsItem() { Caption = "Normal"; Command = c => Cmd.Margins(c, 1f, 1f, 1f, 1f); } }
    public class SetPortraitPageOrientationItem : RichEditCommandBarCheckItem { public SetPortraitPageOrientationItem() { Caption = "Portrait"; Command = c => Cmd.Landscape(c, false); State = c => !Cmd.IsLandscape(c); } }
    public class SetSectionLineNumberingContinuousItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingContinuousItem() { Caption = "Continuous"; Enabled = false; } }
    public class SetSectionLineNumberingNoneItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingNoneItem() { Caption = "None"; Enabled = false; } }
    public class SetSectionLineNumberingRestartNewPageItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingRestartNewPageItem() { Caption = "Restart New Page"; Enabled = false; } }
    public class SetSectionLineNumberingRestartNewSectionItem : RichEditCommandBarCheckItem { public SetSectionLineNumberingRestartNewSectionItem() { Caption = "Restart New Section"; Enabled = false; } }
    public class SetSectionOneColumnItem : RichEditCommandBarCheckItem { public SetSectionOneColumnItem() { Caption = "One"; Enabled = false; } }
    public class SetSectionThreeColumnsItem : RichEditCommandBarCheckItem { public SetSectionThreeColumnsItem() { Caption = "Three"; Enabled = false; } }
    public class SetSectionTwoColumnsItem : RichEditCommandBarCheckItem { public SetSectionTwoColumnsItem() { Caption = "Two"; Enabled = false; } }
    public class SetSesquialteralParagraphSpacingItem : RichEditCommandBarCheckItem { public SetSesquialteralParagraphSpacingItem() { Caption = "1.5"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Sesquialteral); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Sesquialteral); } }
    public class SetSingleParagraphSpacingItem : RichEditCommandBarCheckItem { public SetSingleParagraphSpacingItem() { Caption = "1.0"; Command = c => Cmd.Paras(c, p => p.LineSpacingType = ParagraphLineSpacing.Single); State = c => Cmd.ParaState(c, p => p.LineSpacingType == ParagraphLineSpacing.Single); } }
    public class SetWideSectionPageMarginsItem : RichEditCommandBarButtonItem { public SetWideSectionPageMarginsItem() { Caption = "Wide"; Command = c => Cmd.Margins(c, 1f, 1f, 2f, 2f); } }
    public class ShowColumnsSetupFormItem : RichEditCommandBarButtonItem { public ShowColumnsSetupFormItem() { Caption = "More Columns..."; Enabled = false; } }
    public class ShowDeleteTableCellsFormItem : RichEditCommandBarButtonItem { public ShowDeleteTableCellsFormItem() { Caption = "Delete Cells..."; Enabled = false; } }
    public class ShowDocumentPropertiesFormItem : RichEditCommandBarButtonItem { public ShowDocumentPropertiesFormItem() { Caption = "Document Properties"; Enabled = false; } }
    public class ShowHyphenationOptionsFormItem : RichEditCommandBarButtonItem { public ShowHyphenationOptionsFormItem() { Caption = "Hyphenation Options..."; Enabled = false; } }
    public class ShowLineNumberingFormItem : RichEditCommandBarButtonItem { public ShowLineNumberingFormItem() { Caption = "Line Numbering Options..."; Enabled = false; } }
    public class ShowLineSpacingFormItem : RichEditCommandBarButtonItem { public ShowLineSpacingFormItem() { Caption = "Line Spacing Options..."; Command = c => Cmd.AskLineSpacing(c); } }
    public class ShowPageMarginsSetupFormItem : RichEditCommandBarButtonItem { public ShowPageMarginsSetupFormItem() { Caption = "Custom Margins..."; Command = c => Cmd.AskMargins(c); } }
    public class ShowSplitTableCellsForm : RichEditCommandBarButtonItem { public ShowSplitTableCellsForm() { Caption = "Split Cells"; Enabled = false; } }
    public class ShowTableOptionsFormItem : RichEditCommandBarButtonItem { public ShowTableOptionsFormItem() { Caption = "Cell Margins"; Enabled = false; } }
    public class ShowTablePropertiesFormItem : RichEditCommandBarButtonItem { public ShowTablePropertiesFormItem() { Caption = "Properties"; Enabled = false; } }
    public class SplitTableItem : RichEditCommandBarButtonItem { public SplitTableItem() { Caption = "Split Table"; Enabled = false; } }
    public class StylesRibbonPageGroup : RibbonPageGroup { public StylesRibbonPageGroup() { Text = "Styles"; } }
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
    public class TablesRibbonPageGroup : RibbonPageGroup { public TablesRibbonPageGroup() { Text = "s"; } }
    public class TextRibbonPageGroup : RibbonPageGroup { public TextRibbonPageGroup() { Text = "Text"; } }
    public class ToggleBandedColumnsItem : RichEditCommandBarCheckItem { public ToggleBandedColumnsItem() { Caption = "Banded Columns"; Enabled = false; } }
    public class ToggleBandedRowsItem : RichEditCommandBarCheckItem { public ToggleBandedRowsItem() { Caption = "Banded Rows"; Enabled = false; } }
    public class ToggleBulletedListItem : RichEditCommandBarCheckItem { public ToggleBulletedListItem() { Caption = "Bullets"; Enabled = false; } }
    public class ToggleDifferentFirstPageItem : RichEditCommandBarCheckItem { public ToggleDifferentFirstPageItem() { Caption = "Different First Page"; Command = c => { foreach (var s in c.Document.Sections) s.DifferentFirstPage = !s.DifferentFirstPage; }; State = c => c.Document.Sections.Count > 0 && c.Document.Sections[0].DifferentFirstPage; } }
    public class ToggleDifferentOddAndEvenPagesItem : RichEditCommandBarCheckItem { public ToggleDifferentOddAndEvenPagesItem() { Caption = "Different Odd & Even Pages"; Enabled = false; } }
    public class ToggleFirstColumnItem : RichEditCommandBarCheckItem { public ToggleFirstColumnItem() { Caption = "First Column"; Enabled = false; } }
    public class ToggleFirstRowItem : RichEditCommandBarCheckItem { public ToggleFirstRowItem() { Caption = "Header Row"; Enabled = false; } }
    public class ToggleFontBoldItem : RichEditCommandBarCheckItem { public ToggleFontBoldItem() { Caption = "Bold"; Command = c => Cmd.Chars(c, p => p.Bold = !(p.Bold ?? false)); State = c => Cmd.CharState(c, p => p.Bold == true); } }
    public class ToggleFontDoubleStrikeoutItem : RichEditCommandBarCheckItem { public ToggleFontDoubleStrikeoutItem() { Caption = "Double Strikethrough"; Command = c => Cmd.Chars(c, p => p.Strikeout = p.Strikeout == StrikeoutType.Double ? StrikeoutType.None : StrikeoutType.Double); State = c => Cmd.CharState(c, p => p.Strikeout == StrikeoutType.Double); } }
    public class ToggleFontDoubleUnderlineItem : RichEditCommandBarCheckItem { public ToggleFontDoubleUnderlineItem() { Caption = "Double Underline"; Command = c => Cmd.Chars(c, p => p.Underline = p.Underline == UnderlineType.Double ? UnderlineType.None : UnderlineType.Double); State = c => Cmd.CharState(c, p => p.Underline == UnderlineType.Double); } }
    public class ToggleFontItalicItem : RichEditCommandBarCheckItem { public ToggleFontItalicItem() { Caption = "Italic"; Command = c => Cmd.Chars(c, p => p.Italic = !(p.Italic ?? false)); State = c => Cmd.CharState(c, p => p.Italic == true); } }
    public class ToggleFontStrikeoutItem : RichEditCommandBarCheckItem { public ToggleFontStrikeoutItem() { Caption = "Strikethrough"; Command = c => Cmd.Chars(c, p => p.Strikeout = p.Strikeout == StrikeoutType.Single ? StrikeoutType.None : StrikeoutType.Single); State = c => Cmd.CharState(c, p => p.Strikeout == StrikeoutType.Single); } }
    public class ToggleFontSubscriptItem : RichEditCommandBarCheckItem { public ToggleFontSubscriptItem() { Caption = "Subscript"; Command = c => Cmd.Chars(c, p => { bool on = !(p.Subscript ?? false); p.Subscript = on; if (on) p.Superscript = false; }); State = c => Cmd.CharState(c, p => p.Subscript == true); } }
    public class ToggleFontSuperscriptItem : RichEditCommandBarCheckItem { public ToggleFontSuperscriptItem() { Caption = "Superscript"; Command = c => Cmd.Chars(c, p => { bool on = !(p.Superscript ?? false); p.Superscript = on; if (on) p.Subscript = false; }); State = c => Cmd.CharState(c, p => p.Superscript == true); } }
    public class ToggleFontUnderlineItem : RichEditCommandBarCheckItem { public ToggleFontUnderlineItem() { Caption = "Underline"; Command = c => Cmd.Chars(c, p => p.Underline = p.Underline == UnderlineType.Single ? UnderlineType.None : UnderlineType.Single); State = c => Cmd.CharState(c, p => p.Underline == UnderlineType.Single); } }
    public class ToggleLastColumnItem : RichEditCommandBarCheckItem { public ToggleLastColumnItem() { Caption = "Last Column"; Enabled = false; } }
    public class ToggleLastRowItem : RichEditCommandBarCheckItem { public ToggleLastRowItem() { Caption = "Total Row"; Enabled = false; } }
    public class ToggleLinkToPreviousItem : RichEditCommandBarCheckItem { public ToggleLinkToPreviousItem() { Caption = "Link to Previous"; Enabled = false; } }
    public class ToggleMultiLevelListItem : RichEditCommandBarCheckItem { public ToggleMultiLevelListItem() { Caption = "Multilevel List"; Enabled = false; } }
    public class ToggleNumberingListItem : RichEditCommandBarCheckItem { public ToggleNumberingListItem() { Caption = "Numbering"; Enabled = false; } }
    public class ToggleParagraphAlignmentArabicJustifyGroupItem : RichEditCommandBarSubItem { public ToggleParagraphAlignmentArabicJustifyGroupItem() { Caption = "Justify"; } }
    public class ToggleParagraphAlignmentArabicJustifyItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentArabicJustifyItem() { Caption = "Justify (Arabic)"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentCenterItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentCenterItem() { Caption = "Center"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Center); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Center); } }
    public class ToggleParagraphAlignmentDistributeItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentDistributeItem() { Caption = "Distributed"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyHighItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyHighItem() { Caption = "Justify High"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyItem() { Caption = "Justify"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyLowItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyLowItem() { Caption = "Justify Low"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentJustifyMediumItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentJustifyMediumItem() { Caption = "Justify Medium"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphAlignmentLeftItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentLeftItem() { Caption = "Align Left"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Left); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Left); } }
    public class ToggleParagraphAlignmentRightItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentRightItem() { Caption = "Align Right"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Right); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Right); } }
    public class ToggleParagraphAlignmentThaiDistributeItem : RichEditCommandBarCheckItem { public ToggleParagraphAlignmentThaiDistributeItem() { Caption = "Thai Distributed"; Command = c => Cmd.Paras(c, p => p.Alignment = ParagraphAlignment.Justify); State = c => Cmd.ParaState(c, p => p.Alignment == ParagraphAlignment.Justify); } }
    public class ToggleParagraphLeftToRightItem : RichEditCommandBarCheckItem { public ToggleParagraphLeftToRightItem() { Caption = "Left-to-Right"; Enabled = false; } }
    public class ToggleParagraphRightToLeftItem : RichEditCommandBarCheckItem { public ToggleParagraphRightToLeftItem() { Caption = "Right-to-Left"; Enabled = false; } }
    public class ToggleParagraphSuppressLineNumbersItem : RichEditCommandBarCheckItem { public ToggleParagraphSuppressLineNumbersItem() { Caption = "Suppress for Current Paragraph"; Enabled = false; } }
    public class ToggleShowHorizontalRulerItem : RichEditCommandBarCheckItem { public ToggleShowHorizontalRulerItem() { Caption = "Horizontal Ruler"; Enabled = false; } }
    public class ToggleShowTableGridLinesItem : RichEditCommandBarCheckItem { public ToggleShowTableGridLinesItem() { Caption = "View Gridlines"; Enabled = false; } }
    public class ToggleShowVerticalRulerItem : RichEditCommandBarCheckItem { public ToggleShowVerticalRulerItem() { Caption = "Vertical Ruler"; Enabled = false; } }
    public class ToggleShowWhitespaceItem : RichEditCommandBarCheckItem { public ToggleShowWhitespaceItem() { Caption = "Show/Hide ¶"; Enabled = false; } }
    public class ToggleTableAutoFitContentsItem : RichEditCommandBarButtonItem { public ToggleTableAutoFitContentsItem() { Caption = "AutoFit Contents"; Command = c => Cmd.InTable(c, (t, r, cell, d) => t.TableLayout = TableLayoutType.Autofit); } }
    public class ToggleTableAutoFitItem : RichEditCommandBarSubItem { public ToggleTableAutoFitItem() { Caption = "AutoFit"; } }
    public class ToggleTableAutoFitWindowItem : RichEditCommandBarButtonItem { public ToggleTableAutoFitWindowItem() { Caption = "AutoFit Window"; Command = c => Cmd.InTable(c, (t, r, cell, d) => { t.TableLayout = TableLayoutType.Autofit; t.SetPreferredWidth(5000, WidthType.FiftiethsOfPercent); }); } }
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
            foreach (var (_, b) in list) b.LineStyle = allOn ? TableBorderLineStyle.None : TableBorderLineStyle.Single;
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
        public static void EditHeaderFooter(RichEditControl c, bool header)
        {
            var d = c.Document;
            if (d.Sections.Count == 0) return;
            var section = d.Sections[0];
            var sub = header ? section.BeginUpdateHeader() : section.BeginUpdateFooter();
            try
            {
                string text = Ask(header ? "Header" : "Footer", header ? "Header text:" : "Footer text:", sub.GetText(sub.Range));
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
    public class RepositoryItemBorderLineStyle : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RichEditControl Control { get; set; }
    }
    public class RepositoryItemBorderLineWeight : DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    {
        public RichEditControl Control { get; set; }
    }
    public class RepositoryItemFloatingObjectOutlineWeight : RepositoryItemBorderLineWeight { }
}
