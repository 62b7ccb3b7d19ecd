// Stands in for DevExpress.XtraGrid (GridControl, GridView, GridColumn) on a Windows Forms DataGridView bound to
// a DataTable: columns, editing, new rows (InitNewRow), cell styles (RowCellStyle), focused row, cell values,
// export to CSV/DOCX/PDF and printing through the RichEdit stand-in's document model.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None = 0, Ascending = 1, Descending = 2 }
}

namespace DevExpress.XtraGrid
{
    public class ViewCollection : CollectionBase
    {
        readonly GridControl owner; internal ViewCollection(GridControl owner) { this.owner = owner; }
        public BaseView this[int index] => (BaseView)List[index];
        public int Add(BaseView view) { view.GridControl = owner; return List.Add(view); }
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
    }

    /// <summary>A data grid: the main view's rows and columns shown in a DataGridView.</summary>
    public class GridControl : UserControl, ISupportInitialize, DevExpress.XtraPrinting.IPrintable
    {
        public const int InvalidRowHandle = -2147483648;
        public const int NewItemRowHandle = -2147483647;
        internal readonly DataGridView Grid;
        BaseView mainView; object dataSource;

        public GridControl()
        {
            Grid = new DataGridView
            {
                Dock = DockStyle.Fill, AutoGenerateColumns = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                SelectionMode = DataGridViewSelectionMode.CellSelect, MultiSelect = false, RowHeadersWidth = 24,
                BackgroundColor = SystemColors.Window, EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            };
            Controls.Add(Grid);
            ViewCollection = new ViewCollection(this);
            Grid.DataError += (s, e) => { e.ThrowException = false; };
            Size = new Size(400, 300);
        }

        public ViewCollection ViewCollection { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) { value.GridControl = this; if (!ViewCollection.Cast<BaseView>().Contains(value)) ViewCollection.Add(value); value.Attach(); } } }
        /// <summary>
        /// FocusedView here is always the main view, and setting it replaces MainView; in
        /// DevExpress FocusedView can be a different (detail) view, and setting it does not change
        /// MainView.
        /// </summary>
        public BaseView FocusedView { get => mainView; set => MainView = value; }
        public BaseView DefaultView => mainView;
        [DefaultValue(null)]
        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                object list = value is DataSet ds && ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : value is DataTable dt ? dt.DefaultView : value;
                Grid.DataSource = list;
                if (Grid.BindingContext == null) Grid.BindingContext = new BindingContext();
                mainView?.Sync();
                DataSourceChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public event EventHandler DataSourceChanged;
        internal DataView View => Grid.DataSource as DataView;

        /// <summary>Binds the data and creates the columns now.</summary>
        public void ForceInitialize()
        {
            if (Grid.BindingContext == null) Grid.BindingContext = new BindingContext();
            if (!Grid.IsHandleCreated && Grid.DataSource != null && Grid.Columns.Count == 0) { var ds = Grid.DataSource; Grid.DataSource = null; Grid.DataSource = ds; }
            if (mainView == null && ViewCollection.Count > 0) MainView = ViewCollection[0];
            mainView?.Sync();
        }
        /// <summary>
        /// Also calls AcceptChanges on the bound table, which commits every pending added, changed
        /// or deleted row and clears its row state; DevExpress's RefreshDataSource only reloads the
        /// data and leaves row states alone.
        /// </summary>
        public void RefreshDataSource() { (Grid.DataSource as DataView)?.Table?.AcceptChanges(); Grid.Refresh(); mainView?.Sync(); }
        public void BeginUpdate() { Grid.SuspendLayout(); }
        public void EndUpdate() { Grid.ResumeLayout(); Grid.Refresh(); }
        public void ExportToPdf(string filePath) { (mainView as ColumnView)?.ExportToPdf(filePath); }
        public void ExportToDocx(string filePath) { (mainView as ColumnView)?.ExportToDocx(filePath); }
        public void ExportToCsv(string filePath) { (mainView as ColumnView)?.ExportToCsv(filePath); }
        public void ShowPrintPreview() { using (var ps = new DevExpress.XtraPrinting.PrintingSystem()) new DevExpress.XtraPrinting.PrintableComponentLink(ps) { Component = this }.ShowPreviewDialog(FindForm()); }
        public void Print() { using (var pd = ((DevExpress.XtraPrinting.IPrintable)this).CreatePrintDocument()) pd.Print(); }
        System.Drawing.Printing.PrintDocument DevExpress.XtraPrinting.IPrintable.CreatePrintDocument()
        {
            var m = (mainView as ColumnView)?.ToModel() ?? new DevExpress.XtraRichEdit.API.Native.DocModel();
            return DevExpress.XtraRichEdit.Internal.Painter.CreatePrintDocument(m, Name);
        }
        public override Font Font { get => base.Font; set { base.Font = value; if (Grid != null) Grid.Font = value; } }
        public void BeginInit() { }
        public void EndInit() { if (mainView == null && ViewCollection.Count > 0) MainView = ViewCollection[0]; }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public class BaseView : Component, ISupportInitialize
    {
        GridControl grid;
        public GridControl GridControl { get => grid; set { grid = value; } }
        public string Name { get; set; } = "";
        internal virtual void Attach() { }
        internal virtual void Sync() { }
        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() { grid?.BeginUpdate(); }
        public void EndUpdate() { grid?.EndUpdate(); }
        /// <summary>
        /// Only repaints the DataGridView, whereas DevExpress's RefreshData reloads the rows from
        /// the data source.
        /// </summary>
        public void RefreshData() { grid?.Grid.Refresh(); }
        public void LayoutChanged() { grid?.Grid.Refresh(); }
    }

    public class ColumnViewOptionsBehavior { public EditorShowMode EditorShowMode { get; set; } public bool Editable { get; set; } = true; public bool ReadOnly { get; set; } public bool AutoPopulateColumns { get; set; } = true; }
    /// <summary>
    /// ShowGroupPanel, ShowIndicator, ShowColumnHeaders, RowAutoHeight and EnableAppearanceOddRow
    /// are stored but never read, so turning off ShowColumnHeaders still shows the headers, unlike
    /// DevExpress; EnableAppearanceEvenRow only paints a fixed light gray on the DataGridView's
    /// alternating rows.
    /// </summary>
    public class ColumnViewOptionsView { public bool ShowGroupPanel { get; set; } = true; public bool ColumnAutoWidth { get; set; } = true; public bool EnableAppearanceEvenRow { get; set; } public bool EnableAppearanceOddRow { get; set; } public bool ShowIndicator { get; set; } = true; public bool ShowColumnHeaders { get; set; } = true; public bool RowAutoHeight { get; set; } }
    public class ColumnViewOptionsCustomization { public bool AllowColumnMoving { get; set; } = true; public bool AllowColumnResizing { get; set; } = true; public bool AllowSort { get; set; } = true; public bool AllowFilter { get; set; } = true; public bool AllowGroup { get; set; } = true; }

    public class ColumnView : BaseView
    {
        internal readonly List<GridColumn> columnList = new List<GridColumn>();
        bool attached;
        public ColumnView() { Columns = new GridColumnCollection(this); }
        public GridColumnCollection Columns { get; }
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsView OptionsView { get; } = new ColumnViewOptionsView();
        public ColumnViewOptionsCustomization OptionsCustomization { get; } = new ColumnViewOptionsCustomization();
        public event InitNewRowEventHandler InitNewRow;
        public event EventHandler ShownEditor, HiddenEditor;
        public event CellValueChangedEventHandler CellValueChanged;
        public event FocusedRowChangedEventHandler FocusedRowChanged;
        internal DataGridView G => GridControl?.Grid;

        internal override void Attach()
        {
            if (attached || G == null) return;
            attached = true;
            G.EditingControlShowing += (s, e) =>
            {
                var col = ColumnOf(G.CurrentCell?.ColumnIndex ?? -1);
                if (e.Control is TextBox tb)
                {
                    tb.AutoCompleteMode = AutoCompleteMode.None;
                    if (col?.ColumnEdit is RepositoryItemComboBox cb)
                    {
                        var src = new AutoCompleteStringCollection();
                        foreach (var it in cb.Items) src.Add(Convert.ToString(it));
                        tb.AutoCompleteCustomSource = src; tb.AutoCompleteSource = AutoCompleteSource.CustomSource; tb.AutoCompleteMode = AutoCompleteMode.SuggestAppend;
                    }
                }
                ShownEditor?.Invoke(this, EventArgs.Empty);
            };
            G.CellEndEdit += (s, e) => HiddenEditor?.Invoke(this, EventArgs.Empty);
            G.CellValidating += (s, e) =>
            {
                var col = ColumnOf(e.ColumnIndex);
                if (col?.ColumnEdit is RepositoryItemTextEdit te && te.Mask.MaskType == DevExpress.XtraEditors.Mask.MaskType.RegEx && !string.IsNullOrEmpty(te.Mask.EditMask))
                {
                    var v = Convert.ToString(e.FormattedValue);
                    if (v.Length > 0 && !System.Text.RegularExpressions.Regex.IsMatch(v, "^(?:" + te.Mask.EditMask + ")$")) e.Cancel = true;
                }
            };
            G.CellValueChanged += (s, e) => { if (e.RowIndex >= 0) CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(HandleOfGridRow(e.RowIndex), ColumnOf(e.ColumnIndex), G.Rows[e.RowIndex].Cells[e.ColumnIndex].Value)); };
            G.CurrentCellChanged += (s, e) => { int r = FocusedRowHandle; if (r != lastFocused) { int prev = lastFocused; lastFocused = r; FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, r)); } };
            G.CellFormatting += (s, e) => FormatCell(e);
            G.DataBindingComplete += (s, e) => Sync();
            Sync();
        }
        int lastFocused = GridControl.InvalidRowHandle;

        internal virtual void FormatCell(DataGridViewCellFormattingEventArgs e) { }

        internal GridColumn ColumnOf(int index) { if (index < 0 || G == null || index >= G.Columns.Count) return null; var dc = G.Columns[index]; return columnList.FirstOrDefault(c => c.Col == dc); }

        /// <summary>Matches the grid's columns with GridColumn objects and applies their settings.</summary>
        internal override void Sync()
        {
            if (G == null) return;
            foreach (DataGridViewColumn dc in G.Columns)
            {
                var gc = columnList.FirstOrDefault(c => c.Col == dc) ?? columnList.FirstOrDefault(c => (c.Col == null || c.Col.DataGridView != G || !G.Columns.Contains(c.Col)) && string.Equals(c.FieldName, dc.DataPropertyName, StringComparison.OrdinalIgnoreCase));
                if (gc == null) { gc = new GridColumn { FieldName = dc.DataPropertyName, Name = "col" + dc.DataPropertyName }; gc.View = this; columnList.Add(gc); }
                gc.Bind(dc);
            }
            columnList.RemoveAll(c => c.Col != null && !G.Columns.Contains(c.Col));
            columnList.Sort((a, b) => (a.Col?.Index ?? 9999).CompareTo(b.Col?.Index ?? 9999));
            G.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing;
            G.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
            G.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            if (RowHeight > 0) G.RowTemplate.Height = RowHeight;
            if (ColumnPanelRowHeight > 0) { G.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing; G.ColumnHeadersHeight = ColumnPanelRowHeight; }
            G.AlternatingRowsDefaultCellStyle.BackColor = OptionsView.EnableAppearanceEvenRow ? Color.FromArgb(242, 242, 242) : Color.Empty;
            G.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
            foreach (DataGridViewColumn dc in G.Columns) if (!OptionsCustomization.AllowSort) dc.SortMode = DataGridViewColumnSortMode.NotSortable;
        }

        int rowHeight = -1, panelHeight = -1;
        public int RowHeight { get => rowHeight; set { rowHeight = value; if (G != null && value > 0) { G.RowTemplate.Height = value; foreach (DataGridViewRow r in G.Rows) r.Height = value; } } }
        public int ColumnPanelRowHeight { get => panelHeight; set { panelHeight = value; if (G != null && value > 0) { G.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing; G.ColumnHeadersHeight = value; } } }

        DataView DV => GridControl?.View;
        internal DataRowView RowView(int rowHandle)
        {
            var dv = DV; if (dv == null) return null;
            if (rowHandle == GridControl.NewItemRowHandle) return pendingNew;
            return rowHandle >= 0 && rowHandle < dv.Count ? dv[rowHandle] : null;
        }
        DataRowView pendingNew;

        /// <summary>Row handles are the rows' indexes in the bound view (the order shown).</summary>
        public int RowCount => DV?.Count ?? 0;
        public int DataRowCount => RowCount;
        internal int HandleOfGridRow(int gridRow)
        {
            var dv = DV; if (dv == null || G == null || gridRow < 0 || gridRow >= G.Rows.Count) return GridControl.InvalidRowHandle;
            var row = (G.Rows[gridRow].DataBoundItem as DataRowView)?.Row; if (row == null) return GridControl.InvalidRowHandle;
            for (int i = 0; i < dv.Count; i++) if (dv[i].Row == row) return i;
            return GridControl.InvalidRowHandle;
        }
        int GridRowOfHandle(int handle)
        {
            var r = RowView(handle)?.Row; if (r == null || G == null) return -1;
            for (int i = 0; i < G.Rows.Count; i++) if ((G.Rows[i].DataBoundItem as DataRowView)?.Row == r) return i;
            return -1;
        }
        public int FocusedRowHandle
        {
            get => G?.CurrentCell != null ? HandleOfGridRow(G.CurrentCell.RowIndex) : (RowCount > 0 ? 0 : GridControl.InvalidRowHandle);
            set { int gr = GridRowOfHandle(value); if (gr < 0) return; int c = G.CurrentCell?.ColumnIndex ?? FirstVisibleColumn(); if (c < 0 || !G.Columns[c].Visible) c = FirstVisibleColumn(); if (c >= 0) G.CurrentCell = G.Rows[gr].Cells[c]; }
        }
        public GridColumn FocusedColumn { get => ColumnOf(G?.CurrentCell?.ColumnIndex ?? -1); set { if (value?.Col != null && G?.CurrentCell != null) G.CurrentCell = G.Rows[G.CurrentCell.RowIndex].Cells[value.Col.Index]; } }
        int FirstVisibleColumn() { if (G == null) return -1; foreach (DataGridViewColumn c in G.Columns) if (c.Visible) return c.Index; return -1; }
        public bool IsNewItemRow(int rowHandle) { return rowHandle == GridControl.NewItemRowHandle; }
        public bool IsValidRowHandle(int rowHandle) { return rowHandle >= 0 && rowHandle < RowCount || rowHandle == GridControl.NewItemRowHandle && pendingNew != null; }

        public object GetRowCellValue(int rowHandle, string fieldName) { var r = RowView(rowHandle); if (r == null || !r.Row.Table.Columns.Contains(fieldName)) return null; return r[fieldName]; }
        public object GetRowCellValue(int rowHandle, GridColumn column) { return GetRowCellValue(rowHandle, column.FieldName); }
        /// <summary>
        /// Ignores the column's DisplayFormat and ColumnEdit and gives Convert.ToString of the raw
        /// value, or empty for null or DBNull, while DevExpress formats the text with them; CSV and
        /// document export use this text as well.
        /// </summary>
        public string GetRowCellDisplayText(int rowHandle, GridColumn column) { var v = GetRowCellValue(rowHandle, column); return v == null || v is DBNull ? "" : Convert.ToString(v); }
        public object GetFocusedRowCellValue(string fieldName) { return GetRowCellValue(FocusedRowHandle, fieldName); }
        public object GetFocusedRowCellValue(GridColumn column) { return GetRowCellValue(FocusedRowHandle, column); }
        /// <summary>
        /// Returns object rather than DataRow as in DevExpress, so callers must cast the result.
        /// </summary>
        public object GetDataRow(int rowHandle) { return RowView(rowHandle)?.Row; }
        public DataRow GetFocusedDataRow() { return RowView(FocusedRowHandle)?.Row; }
        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var r = RowView(rowHandle); if (r == null) return;
            r[fieldName] = value ?? DBNull.Value;
            int gr = GridRowOfHandle(rowHandle); if (gr >= 0) G.InvalidateRow(gr);
        }
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) { SetRowCellValue(rowHandle, column.FieldName, value); }
        public void SetFocusedRowCellValue(string fieldName, object value) { SetRowCellValue(FocusedRowHandle, fieldName, value); }
        public void SetFocusedRowCellValue(GridColumn column, object value) { SetRowCellValue(FocusedRowHandle, column, value); }

        public void MoveFirst() { FocusedRowHandle = 0; }
        public void MoveLast() { FocusedRowHandle = RowCount - 1; }
        public void MoveNext() { FocusedRowHandle = FocusedRowHandle + 1; }
        public void MovePrev() { FocusedRowHandle = FocusedRowHandle - 1; }

        /// <summary>Adds a row to the data, lets InitNewRow fill it, and focuses it.</summary>
        public void AddNewRow()
        {
            var dv = DV; if (dv == null || G == null) return;
            G.EndEdit();
            if (G.BindingContext == null) G.BindingContext = new BindingContext();
            var cm = G.BindingContext[G.DataSource] as CurrencyManager;
            cm.AddNew();
            pendingNew = cm.Current as DataRowView;
            int handle = cm.Position;
            // InitNewRow gets the row's position in the currency manager, not NewItemRowHandle as
            // in DevExpress, and the row is committed right after the handlers return instead of
            // waiting in the new item row until UpdateCurrentRow; an exception from a handler
            // cancels the new row and is rethrown.
            try { InitNewRow?.Invoke(this, new InitNewRowEventArgs(handle)); cm.EndCurrentEdit(); cm.Refresh(); }
            catch (Exception) { cm.CancelCurrentEdit(); pendingNew = null; throw; }
            var row = pendingNew?.Row; pendingNew = null;
            var dv2 = DV; for (int i = 0; i < dv2.Count; i++) if (dv2[i].Row == row) { FocusedRowHandle = i; break; }
        }
        public void DeleteRow(int rowHandle)
        {
            var r = RowView(rowHandle); if (r == null) return;
            G?.CancelEdit();
            r.Delete();
        }
        /// <summary>
        /// Deletes only the focused row; DevExpress deletes every selected row.
        /// </summary>
        public void DeleteSelectedRows() { DeleteRow(FocusedRowHandle); }
        /// <summary>Ends the open cell edit, storing its value.</summary>
        public bool PostEditor() { if (G == null) return true; try { return !G.IsCurrentCellInEditMode || G.EndEdit(); } catch (Exception) { return false; } }
        /// <summary>Ends the current row's edit in the data.</summary>
        public bool UpdateCurrentRow()
        {
            try
            {
                if (G != null && G.BindingContext != null && G.DataSource != null) G.BindingContext[G.DataSource].EndCurrentEdit();
                return true;
            }
            catch (Exception) { return false; }
        }
        public void CloseEditor() { G?.EndEdit(); }
        public void ShowEditor() { G?.BeginEdit(true); }
        public void HideEditor() { G?.CancelEdit(); }
        public void PopulateColumns() { GridControl?.ForceInitialize(); }
        public void BestFitColumns() { G?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }

        List<GridColumn> Visible() { Sync(); return columnList.Where(c => c.Visible).OrderBy(c => c.VisibleIndex < 0 ? 9999 : c.VisibleIndex).ToList(); }

        /// <summary>Writes the visible columns and rows as comma-separated values.</summary>
        public void ExportToCsv(string filePath)
        {
            var cols = Visible();
            var sb = new StringBuilder();
            sb.AppendLine(string.Join(",", cols.Select(c => Csv(c.GetCaption()))));
            for (int r = 0; r < RowCount; r++) sb.AppendLine(string.Join(",", cols.Select(c => Csv(GetRowCellDisplayText(r, c)))));
            File.WriteAllText(filePath.Replace('\\', Path.DirectorySeparatorChar), sb.ToString(), new UTF8Encoding(false));
        }
        static string Csv(string s) { s = s ?? ""; return s.IndexOfAny(new[] { ',', '"', '\n', '\r' }) >= 0 ? "\"" + s.Replace("\"", "\"\"") + "\"" : s; }

        /// <summary>The grid as a document: a table of the visible columns with a bold header row.</summary>
        internal DevExpress.XtraRichEdit.API.Native.DocModel ToModel()
        {
            var server = new DevExpress.XtraRichEdit.RichEditDocumentServer();
            var doc = server.Document;
            var cols = Visible();
            if (cols.Count == 0) return server.H.Model;
            doc.Unit = DevExpress.Office.DocumentUnit.Inch;
            if (cols.Count > 6) doc.Sections[0].Page.Landscape = true;
            doc.Sections[0].Margins.Left = doc.Sections[0].Margins.Right = 0.5f;
            var t = doc.Tables.Create(doc.Range.End, RowCount + 1, cols.Count, DevExpress.XtraRichEdit.API.Native.AutoFitBehaviorType.AutoFitToWindow);
            t.BeginUpdate();
            for (int c = 0; c < cols.Count; c++)
            {
                var r = doc.InsertSingleLineText(t[0, c].Range.Start, cols[c].GetCaption());
                var cp = doc.BeginUpdateCharacters(r); cp.Bold = true; cp.FontName = GridControl?.Font?.Name ?? "Arial"; cp.FontSize = 9; doc.EndUpdateCharacters(cp);
                t[0, c].BackgroundColor = Color.Gainsboro;
            }
            for (int row = 0; row < RowCount; row++)
                for (int c = 0; c < cols.Count; c++)
                {
                    var r = doc.InsertSingleLineText(t[row + 1, c].Range.Start, GetRowCellDisplayText(row, cols[c]));
                    var cp = doc.BeginUpdateCharacters(r); cp.FontName = GridControl?.Font?.Name ?? "Arial"; cp.FontSize = 9;
                    var st = Style(row, cols[c]);
                    if (st != null) { if (st.HasForeColor) cp.ForeColor = st.ForeColor; if (st.HasFont && st.Font.Bold) cp.Bold = true; }
                    doc.EndUpdateCharacters(cp);
                }
            t.EndUpdate();
            return server.H.Model;
        }

        internal virtual AppearanceObject Style(int row, GridColumn col) { return null; }

        public void ExportToDocx(string filePath) { DevExpress.XtraRichEdit.API.Native.Serialization.Save(ToModel(), filePath, DevExpress.XtraRichEdit.DocumentFormat.OpenXml); }
        public void ExportToRtf(string filePath) { DevExpress.XtraRichEdit.API.Native.Serialization.Save(ToModel(), filePath, DevExpress.XtraRichEdit.DocumentFormat.Rtf); }
        public void ExportToHtml(string filePath) { DevExpress.XtraRichEdit.API.Native.Serialization.Save(ToModel(), filePath, DevExpress.XtraRichEdit.DocumentFormat.Html); }
        public void ExportToText(string filePath) { DevExpress.XtraRichEdit.API.Native.Serialization.Save(ToModel(), filePath, DevExpress.XtraRichEdit.DocumentFormat.PlainText); }
        public void ExportToPdf(string filePath)
        {
            using (var fs = new FileStream(filePath.Replace('\\', Path.DirectorySeparatorChar), FileMode.Create, FileAccess.Write))
                DevExpress.XtraRichEdit.Internal.Painter.ExportPdf(ToModel(), fs);
        }
    }

    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);
    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; } public GridColumn Column { get; } public object Value { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);
    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; } public int FocusedRowHandle { get; }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public delegate void InitNewRowEventHandler(object sender, InitNewRowEventArgs e);
    public class InitNewRowEventArgs : EventArgs
    {
        public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }

    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);
    public class RowCellStyleEventArgs : EventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, object cellValue, AppearanceObject appearance) { RowHandle = rowHandle; Column = column; CellValue = cellValue; Appearance = appearance; }
        public int RowHandle { get; } public GridColumn Column { get; } public object CellValue { get; } public AppearanceObject Appearance { get; }
    }

    /// <summary>The grid's table view.</summary>
    public class GridView : ColumnView
    {
        public GridView() { }
        public GridView(GridControl grid) { GridControl = grid; }
        public event RowCellStyleEventHandler RowCellStyle;

        internal override AppearanceObject Style(int row, GridColumn col)
        {
            var ap = new AppearanceObject(); ap.Assign(col.AppearanceCell);
            RowCellStyle?.Invoke(this, new RowCellStyleEventArgs(row, col, GetRowCellValue(row, col), ap));
            return ap;
        }

        internal override void FormatCell(DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var col = ColumnOf(e.ColumnIndex); if (col == null) return;
            int h = HandleOfGridRow(e.RowIndex); if (h < 0) return;
            var ap = Style(h, col);
            if (ap.HasForeColor) e.CellStyle.ForeColor = ap.ForeColor;
            if (ap.HasBackColor) e.CellStyle.BackColor = ap.BackColor;
            if (ap.HasFont) e.CellStyle.Font = ap.Font;
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    /// <summary>
    /// Only AllowEdit and ReadOnly take effect here; AllowSort, AllowMove, AllowSize and FixedWidth
    /// are stored but never read, unlike DevExpress, where each one restricts that column.
    /// </summary>
    public class OptionsColumn { internal Action Changed; bool allowEdit = true, readOnly; public bool AllowEdit { get => allowEdit; set { allowEdit = value; Changed?.Invoke(); } } public bool ReadOnly { get => readOnly; set { readOnly = value; Changed?.Invoke(); } } public bool AllowSort { get; set; } = true; public bool AllowMove { get; set; } = true; public bool AllowSize { get; set; } = true; public bool FixedWidth { get; set; } }

    /// <summary>One column of a grid view, over a DataGridView column.</summary>
    public class GridColumn : Component
    {
        internal DataGridViewColumn Col; internal ColumnView View;
        /// <summary>
        /// A column created in code starts visible here (visible is true), while a GridColumn
        /// created in code in DevExpress starts hidden until Visible or VisibleIndex is set.
        /// </summary>
        string caption, fieldName = ""; bool visible = true; int width = -1; int visibleIndex = -1;
        RepositoryItem edit; DevExpress.Data.ColumnSortOrder sort;
        public GridColumn()
        {
            OptionsColumn.Changed = Apply;
            AppearanceCell.Changed += (s, e) => Apply(); AppearanceHeader.Changed += (s, e) => Apply();
        }
        internal void Bind(DataGridViewColumn c) { if (Col == c) { Apply(); return; } Col = c; if (sort != DevExpress.Data.ColumnSortOrder.None) SortOrder = sort; if (string.IsNullOrEmpty(fieldName)) fieldName = c.DataPropertyName; Apply(); }
        void Apply()
        {
            if (Col == null) return;
            if (caption != null) Col.HeaderText = caption;
            Col.Visible = visible;
            if (width > 0) Col.Width = width;
            Col.ReadOnly = !OptionsColumn.AllowEdit || OptionsColumn.ReadOnly;
            var al = AppearanceCell.TextOptions.HAlignment;
            Col.DefaultCellStyle.Alignment = al == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : al == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
            var hl = AppearanceHeader.TextOptions.HAlignment;
            Col.HeaderCell.Style.Alignment = hl == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : hl == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
            if (AppearanceCell.HasFont) Col.DefaultCellStyle.Font = AppearanceCell.Font;
            if (AppearanceCell.HasForeColor) Col.DefaultCellStyle.ForeColor = AppearanceCell.ForeColor;
            if (AppearanceCell.HasBackColor) Col.DefaultCellStyle.BackColor = AppearanceCell.BackColor;
            if (AppearanceHeader.HasFont) Col.HeaderCell.Style.Font = AppearanceHeader.Font;
            if (visibleIndex >= 0 && Col.DataGridView != null && visibleIndex < Col.DataGridView.Columns.Count) Col.DisplayIndex = visibleIndex;
        }
        public string Caption { get => caption ?? fieldName; set { caption = value; Apply(); } }
        public string GetCaption() { return caption ?? Col?.HeaderText ?? fieldName; }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; } }
        public string Name { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; Apply(); } }
        /// <summary>
        /// Setting a VisibleIndex of 0 or more does not show a hidden column here, whereas in
        /// DevExpress it makes the column visible at that position; a negative value hides the
        /// column in both.
        /// </summary>
        public int VisibleIndex { get => Col != null ? (visible ? Col.DisplayIndex : -1) : visibleIndex; set { visibleIndex = value; if (value < 0) visible = false; Apply(); } }
        public int Width { get => Col?.Width ?? width; set { width = value; Apply(); } }
        public int AbsoluteIndex => View != null ? View.columnList.IndexOf(this) : (Col?.Index ?? -1);
        public int ColumnHandle => AbsoluteIndex;
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public RepositoryItem ColumnEdit { get => edit; set => edit = value; }
        public DevExpress.Data.ColumnSortOrder SortOrder
        {
            get => sort;
            set
            {
                sort = value;
                // Sorts the view by this one field only, replacing any sort on other columns, and
                // setting None leaves the current sort in place; DevExpress sorts by every column
                // that has a SortOrder and removes the column from the sort on None.
                var g = Col?.DataGridView; if (g == null || value == DevExpress.Data.ColumnSortOrder.None) return;
                try { if (g.DataSource is DataView dv && dv.Table.Columns.Contains(fieldName)) dv.Sort = fieldName + (value == DevExpress.Data.ColumnSortOrder.Descending ? " DESC" : " ASC"); } catch (Exception) { }
            }
        }
        public DevExpress.Utils.FormatInfo DisplayFormat { get; } = new DevExpress.Utils.FormatInfo();
        /// <summary>
        /// MinWidth is stored but never applied to the DataGridView column.
        /// </summary>
        public int MinWidth { get; set; }
        public Type ColumnType => Col?.ValueType;
        public void BestFit() { Col?.DataGridView?.AutoResizeColumn(Col.Index); }
    }

    public class GridColumnCollection : IEnumerable<GridColumn>
    {
        readonly ColumnView view; internal GridColumnCollection(ColumnView view) { this.view = view; }
        List<GridColumn> L { get { view.Sync(); return view.columnList; } }
        public int Count => L.Count;
        public GridColumn this[int index] => L[index];
        public GridColumn this[string fieldName] => L.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByFieldName(string fieldName) { return this[fieldName]; }
        public GridColumn ColumnByName(string name) { return L.FirstOrDefault(c => c.Name == name); }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, View = view }; view.columnList.Add(c); return c; }
        /// <summary>
        /// Works the same as AddField here; in DevExpress AddField adds a hidden column and only
        /// AddVisible shows it.
        /// </summary>
        public GridColumn AddVisible(string fieldName) { return AddField(fieldName); }
        public void Add(GridColumn column) { column.View = view; view.columnList.Add(column); }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
        public void Clear() { view.columnList.Clear(); }
        public IEnumerator<GridColumn> GetEnumerator() { return L.ToList().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }
}
