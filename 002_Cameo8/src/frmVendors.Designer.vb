<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendors
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVendors))
        Me.lstVendors = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.txtDateCreated = New FocusedTextBox.FocusedTextBox()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReport = New DevExpress.XtraBars.BarButtonItem()
        Me.chkActive = New DevExpress.XtraBars.BarCheckItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTerms = New FocusedTextBox.FocusedTextBox()
        Me.chkVendorActive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtURL = New FocusedTextBox.FocusedTextBox()
        Me.txtAccountNum = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtContactName = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFax = New FocusedTextBox.FocusedTextBox()
        Me.txtVendorName = New FocusedTextBox.FocusedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.txtTaxID = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCountry = New FocusedTextBox.FocusedTextBox()
        Me.txtCity = New FocusedTextBox.FocusedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtZip = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress1 = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtState = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress2 = New FocusedTextBox.FocusedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        CType(Me.lstVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVendorActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstVendors
        '
        Me.lstVendors.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVendors.Appearance.Options.UseFont = True
        Me.lstVendors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstVendors.ImageList = Me.ImageCollection1
        Me.lstVendors.Location = New System.Drawing.Point(0, 0)
        Me.lstVendors.Name = "lstVendors"
        Me.lstVendors.Size = New System.Drawing.Size(228, 760)
        Me.lstVendors.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstVendors.TabIndex = 299
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "SKMinus.png")
        Me.ImageCollection1.Images.SetKeyName(1, "SKCheckMark.png")
        '
        'txtDateCreated
        '
        Me.txtDateCreated.CharacterOnly = False
        Me.txtDateCreated.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDateCreated.EnterKey = True
        Me.txtDateCreated.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtDateCreated.ForeColor = System.Drawing.Color.Black
        Me.txtDateCreated.Location = New System.Drawing.Point(474, 317)
        Me.txtDateCreated.Mandatory = False
        Me.txtDateCreated.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDateCreated.Name = "txtDateCreated"
        Me.txtDateCreated.NumericOnly = False
        Me.txtDateCreated.ReplaceApostrophe = True
        Me.txtDateCreated.ReplaceChar = False
        Me.txtDateCreated.ReplacePeriod = False
        Me.txtDateCreated.SelectAllText = False
        Me.txtDateCreated.Size = New System.Drawing.Size(123, 24)
        Me.txtDateCreated.TabIndex = 388
        Me.txtDateCreated.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.DockControls.Add(Me.BarDockControl2)
        Me.barTools.DockControls.Add(Me.BarDockControl3)
        Me.barTools.DockControls.Add(Me.BarDockControl4)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnReport, Me.btnDone, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnPrint, Me.btnHelp, Me.lblScreen, Me.chkActive})
        Me.barTools.MaxItemId = 22
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.chkActive, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Vendors"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnReport
        '
        Me.btnReport.Caption = "Report"
        Me.btnReport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReport.Id = 0
        Me.btnReport.ImageOptions.Image = CType(resources.GetObject("btrnReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Tag = ""
        '
        'chkActive
        '
        Me.chkActive.BindableChecked = True
        Me.chkActive.Caption = "Show Active"
        Me.chkActive.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.chkActive.Checked = True
        Me.chkActive.Id = 21
        Me.chkActive.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkActive.ItemAppearance.Normal.Options.UseFont = True
        Me.chkActive.Name = "chkActive"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1206, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 890)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1206, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 841)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1206, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 841)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(38, 416)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 17)
        Me.Label16.TabIndex = 299
        Me.Label16.Text = "Terms:"
        '
        'txtTerms
        '
        Me.txtTerms.CharacterOnly = False
        Me.txtTerms.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTerms.EnterKey = False
        Me.txtTerms.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTerms.Location = New System.Drawing.Point(177, 413)
        Me.txtTerms.Mandatory = False
        Me.txtTerms.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTerms.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTerms.Name = "txtTerms"
        Me.txtTerms.NumericOnly = False
        Me.txtTerms.ReplaceApostrophe = True
        Me.txtTerms.ReplaceChar = False
        Me.txtTerms.ReplacePeriod = False
        Me.txtTerms.SelectAllText = False
        Me.txtTerms.Size = New System.Drawing.Size(126, 24)
        Me.txtTerms.TabIndex = 14
        '
        'chkVendorActive
        '
        Me.chkVendorActive.EditValue = True
        Me.chkVendorActive.Location = New System.Drawing.Point(42, 13)
        Me.chkVendorActive.Name = "chkVendorActive"
        Me.chkVendorActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkVendorActive.Properties.Appearance.Options.UseFont = True
        Me.chkVendorActive.Properties.Caption = "Vendor is Active"
        Me.chkVendorActive.Size = New System.Drawing.Size(173, 22)
        Me.chkVendorActive.TabIndex = 297
        '
        'txtEmail
        '
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtEmail.Location = New System.Drawing.Point(178, 318)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = True
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(194, 24)
        Me.txtEmail.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(386, 285)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 17)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "Fax:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(37, 116)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 17)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Contact:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(38, 254)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 17)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Country:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(403, 323)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 17)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = "Date:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(38, 385)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 17)
        Me.Label14.TabIndex = 128
        Me.Label14.Text = "Tax ID:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(38, 318)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 123
        Me.Label7.Text = "Email:"
        '
        'txtURL
        '
        Me.txtURL.CharacterOnly = False
        Me.txtURL.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtURL.EnterKey = False
        Me.txtURL.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtURL.Location = New System.Drawing.Point(177, 351)
        Me.txtURL.Mandatory = False
        Me.txtURL.MandatoryColor = System.Drawing.Color.Empty
        Me.txtURL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.NumericOnly = False
        Me.txtURL.ReplaceApostrophe = True
        Me.txtURL.ReplaceChar = False
        Me.txtURL.ReplacePeriod = False
        Me.txtURL.SelectAllText = False
        Me.txtURL.Size = New System.Drawing.Size(420, 24)
        Me.txtURL.TabIndex = 12
        '
        'txtAccountNum
        '
        Me.txtAccountNum.CharacterOnly = False
        Me.txtAccountNum.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAccountNum.EnterKey = False
        Me.txtAccountNum.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtAccountNum.Location = New System.Drawing.Point(177, 51)
        Me.txtAccountNum.Mandatory = False
        Me.txtAccountNum.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAccountNum.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAccountNum.Name = "txtAccountNum"
        Me.txtAccountNum.NumericOnly = False
        Me.txtAccountNum.ReplaceApostrophe = True
        Me.txtAccountNum.ReplaceChar = True
        Me.txtAccountNum.ReplacePeriod = False
        Me.txtAccountNum.SelectAllText = False
        Me.txtAccountNum.Size = New System.Drawing.Size(134, 24)
        Me.txtAccountNum.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(38, 286)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 17)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Telephone:"
        '
        'txtContactName
        '
        Me.txtContactName.CharacterOnly = False
        Me.txtContactName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtContactName.EnterKey = False
        Me.txtContactName.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtContactName.Location = New System.Drawing.Point(177, 113)
        Me.txtContactName.Mandatory = False
        Me.txtContactName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContactName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.NumericOnly = False
        Me.txtContactName.ReplaceApostrophe = True
        Me.txtContactName.ReplaceChar = True
        Me.txtContactName.ReplacePeriod = False
        Me.txtContactName.SelectAllText = False
        Me.txtContactName.Size = New System.Drawing.Size(420, 24)
        Me.txtContactName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(37, 147)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Address:"
        '
        'txtFax
        '
        Me.txtFax.CharacterOnly = False
        Me.txtFax.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFax.EnterKey = False
        Me.txtFax.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtFax.Location = New System.Drawing.Point(444, 283)
        Me.txtFax.Mandatory = False
        Me.txtFax.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.NumericOnly = False
        Me.txtFax.ReplaceApostrophe = True
        Me.txtFax.ReplaceChar = False
        Me.txtFax.ReplacePeriod = False
        Me.txtFax.SelectAllText = False
        Me.txtFax.Size = New System.Drawing.Size(153, 24)
        Me.txtFax.TabIndex = 10
        '
        'txtVendorName
        '
        Me.txtVendorName.CharacterOnly = False
        Me.txtVendorName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtVendorName.EnterKey = False
        Me.txtVendorName.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtVendorName.Location = New System.Drawing.Point(177, 82)
        Me.txtVendorName.Mandatory = False
        Me.txtVendorName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.NumericOnly = False
        Me.txtVendorName.ReplaceApostrophe = True
        Me.txtVendorName.ReplaceChar = False
        Me.txtVendorName.ReplacePeriod = False
        Me.txtVendorName.SelectAllText = False
        Me.txtVendorName.Size = New System.Drawing.Size(420, 24)
        Me.txtVendorName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(37, 85)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 17)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "Vendor Name:"
        '
        'txtTelephone
        '
        Me.txtTelephone.CharacterOnly = False
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTelephone.EnterKey = False
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTelephone.Location = New System.Drawing.Point(178, 283)
        Me.txtTelephone.Mandatory = False
        Me.txtTelephone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTelephone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.NumericOnly = False
        Me.txtTelephone.ReplaceApostrophe = True
        Me.txtTelephone.ReplaceChar = False
        Me.txtTelephone.ReplacePeriod = False
        Me.txtTelephone.SelectAllText = False
        Me.txtTelephone.Size = New System.Drawing.Size(194, 24)
        Me.txtTelephone.TabIndex = 9
        '
        'txtTaxID
        '
        Me.txtTaxID.CharacterOnly = False
        Me.txtTaxID.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTaxID.EnterKey = False
        Me.txtTaxID.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTaxID.Location = New System.Drawing.Point(177, 382)
        Me.txtTaxID.Mandatory = False
        Me.txtTaxID.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTaxID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.NumericOnly = False
        Me.txtTaxID.ReplaceApostrophe = True
        Me.txtTaxID.ReplaceChar = False
        Me.txtTaxID.ReplacePeriod = False
        Me.txtTaxID.SelectAllText = False
        Me.txtTaxID.Size = New System.Drawing.Size(126, 24)
        Me.txtTaxID.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(459, 211)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 38)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "Postal Code:"
        '
        'txtCountry
        '
        Me.txtCountry.CharacterOnly = False
        Me.txtCountry.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCountry.EnterKey = False
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtCountry.Location = New System.Drawing.Point(178, 252)
        Me.txtCountry.Mandatory = False
        Me.txtCountry.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCountry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.NumericOnly = False
        Me.txtCountry.ReplaceApostrophe = True
        Me.txtCountry.ReplaceChar = False
        Me.txtCountry.ReplacePeriod = False
        Me.txtCountry.SelectAllText = False
        Me.txtCountry.Size = New System.Drawing.Size(419, 24)
        Me.txtCountry.TabIndex = 8
        '
        'txtCity
        '
        Me.txtCity.CharacterOnly = False
        Me.txtCity.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCity.EnterKey = False
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtCity.Location = New System.Drawing.Point(177, 213)
        Me.txtCity.Mandatory = False
        Me.txtCity.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.NumericOnly = False
        Me.txtCity.ReplaceApostrophe = True
        Me.txtCity.ReplaceChar = False
        Me.txtCity.ReplacePeriod = False
        Me.txtCity.SelectAllText = False
        Me.txtCity.Size = New System.Drawing.Size(128, 24)
        Me.txtCity.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(37, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 17)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = "Account Number:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(38, 354)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 17)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "Website:"
        '
        'txtZip
        '
        Me.txtZip.CharacterOnly = False
        Me.txtZip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtZip.EnterKey = False
        Me.txtZip.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtZip.Location = New System.Drawing.Point(528, 213)
        Me.txtZip.Mandatory = False
        Me.txtZip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtZip.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.NumericOnly = False
        Me.txtZip.ReplaceApostrophe = True
        Me.txtZip.ReplaceChar = False
        Me.txtZip.ReplacePeriod = False
        Me.txtZip.SelectAllText = False
        Me.txtZip.Size = New System.Drawing.Size(69, 24)
        Me.txtZip.TabIndex = 7
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterOnly = False
        Me.txtAddress1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress1.EnterKey = False
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtAddress1.Location = New System.Drawing.Point(177, 144)
        Me.txtAddress1.Mandatory = False
        Me.txtAddress1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.NumericOnly = False
        Me.txtAddress1.ReplaceApostrophe = True
        Me.txtAddress1.ReplaceChar = False
        Me.txtAddress1.ReplacePeriod = False
        Me.txtAddress1.SelectAllText = False
        Me.txtAddress1.Size = New System.Drawing.Size(420, 24)
        Me.txtAddress1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(37, 179)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Address:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(315, 211)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 38)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "State or Province:"
        '
        'txtState
        '
        Me.txtState.CharacterOnly = False
        Me.txtState.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtState.EnterKey = False
        Me.txtState.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtState.Location = New System.Drawing.Point(401, 212)
        Me.txtState.Mandatory = False
        Me.txtState.MandatoryColor = System.Drawing.Color.Empty
        Me.txtState.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtState.Name = "txtState"
        Me.txtState.NumericOnly = False
        Me.txtState.ReplaceApostrophe = True
        Me.txtState.ReplaceChar = False
        Me.txtState.ReplacePeriod = False
        Me.txtState.SelectAllText = False
        Me.txtState.Size = New System.Drawing.Size(49, 24)
        Me.txtState.TabIndex = 6
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterOnly = False
        Me.txtAddress2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress2.EnterKey = False
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtAddress2.Location = New System.Drawing.Point(177, 176)
        Me.txtAddress2.Mandatory = False
        Me.txtAddress2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.NumericOnly = False
        Me.txtAddress2.ReplaceApostrophe = True
        Me.txtAddress2.ReplaceChar = False
        Me.txtAddress2.ReplacePeriod = False
        Me.txtAddress2.SelectAllText = False
        Me.txtAddress2.Size = New System.Drawing.Size(420, 24)
        Me.txtAddress2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(37, 213)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "City:"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'rtfEdit
        '
        Me.rtfEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfEdit.Location = New System.Drawing.Point(0, 0)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(913, 734)
        Me.rtfEdit.TabIndex = 390
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.txtNotes)
        Me.GroupControl4.Location = New System.Drawing.Point(40, 468)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(527, 146)
        Me.GroupControl4.TabIndex = 389
        Me.GroupControl4.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = False
        Me.txtNotes.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtNotes.Location = New System.Drawing.Point(2, 25)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNotes.MaxLength = 1000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = True
        Me.txtNotes.ReplaceChar = False
        Me.txtNotes.ReplacePeriod = False
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.SelectAllText = False
        Me.txtNotes.Size = New System.Drawing.Size(523, 119)
        Me.txtNotes.TabIndex = 8
        Me.txtNotes.Tag = "0"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(210, 156)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.CutToolStripMenuItem.Tag = "0"
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.CopyToolStripMenuItem.Tag = "1"
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.PasteToolStripMenuItem.Tag = "2"
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.SelectAllToolStripMenuItem.Tag = "3"
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(9, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(232, 787)
        Me.GroupControl2.TabIndex = 328
        Me.GroupControl2.Text = "Vendors"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.lstVendors)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(228, 760)
        Me.XtraScrollableControl1.TabIndex = 300
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1206, 841)
        Me.TableLayoutPanel1.TabIndex = 97
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(3, 23)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1200, 815)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(258, 12)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(915, 778)
        Me.tabAll.TabIndex = 150
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSummary})
        '
        'tabStyle
        '
        Me.tabStyle.Controls.Add(Me.XtraScrollableControl4)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(913, 734)
        Me.tabStyle.Text = "Vendor"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(913, 734)
        Me.XtraScrollableControl4.TabIndex = 330
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(25, 34)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(655, 661)
        Me.GroupControl1.TabIndex = 329
        Me.GroupControl1.Text = "Vendors"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.chkVendorActive)
        Me.XtraScrollableControl3.Controls.Add(Me.Label14)
        Me.XtraScrollableControl3.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl3.Controls.Add(Me.Label8)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDateCreated)
        Me.XtraScrollableControl3.Controls.Add(Me.txtZip)
        Me.XtraScrollableControl3.Controls.Add(Me.Label7)
        Me.XtraScrollableControl3.Controls.Add(Me.Label16)
        Me.XtraScrollableControl3.Controls.Add(Me.Label15)
        Me.XtraScrollableControl3.Controls.Add(Me.txtCity)
        Me.XtraScrollableControl3.Controls.Add(Me.Label2)
        Me.XtraScrollableControl3.Controls.Add(Me.txtAddress1)
        Me.XtraScrollableControl3.Controls.Add(Me.txtVendorName)
        Me.XtraScrollableControl3.Controls.Add(Me.txtURL)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTerms)
        Me.XtraScrollableControl3.Controls.Add(Me.Label11)
        Me.XtraScrollableControl3.Controls.Add(Me.txtFax)
        Me.XtraScrollableControl3.Controls.Add(Me.txtCountry)
        Me.XtraScrollableControl3.Controls.Add(Me.Label5)
        Me.XtraScrollableControl3.Controls.Add(Me.Label4)
        Me.XtraScrollableControl3.Controls.Add(Me.Label1)
        Me.XtraScrollableControl3.Controls.Add(Me.txtAccountNum)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.Label3)
        Me.XtraScrollableControl3.Controls.Add(Me.Label10)
        Me.XtraScrollableControl3.Controls.Add(Me.txtAddress2)
        Me.XtraScrollableControl3.Controls.Add(Me.Label9)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTelephone)
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.txtEmail)
        Me.XtraScrollableControl3.Controls.Add(Me.Label12)
        Me.XtraScrollableControl3.Controls.Add(Me.txtContactName)
        Me.XtraScrollableControl3.Controls.Add(Me.txtTaxID)
        Me.XtraScrollableControl3.Controls.Add(Me.txtState)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(651, 634)
        Me.XtraScrollableControl3.TabIndex = 300
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl5)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(913, 734)
        Me.tabSummary.Text = "Summary"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.rtfEdit)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(913, 734)
        Me.XtraScrollableControl5.TabIndex = 331
        '
        'frmVendors
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1206, 890)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "frmVendors"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendor Information"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.lstVendors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVendorActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtURL As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtFax As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCountry As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtZip As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtState As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtAddress2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtAddress1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtCity As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTaxID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtVendorName As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtContactName As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtAccountNum As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkVendorActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lstVendors As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTerms As FocusedTextBox.FocusedTextBox
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents txtDateCreated As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkActive As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabStyle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
End Class
