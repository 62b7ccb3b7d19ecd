<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCatalog
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCatalog))
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStyleActive = New DevExpress.XtraEditors.CheckEdit()
        Me.chkShowAllStyles = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabCatalog = New DevExpress.XtraTab.XtraTabPage()
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPatterns = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUpdate = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEmail = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPE = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.tabPhotos = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.picSide = New System.Windows.Forms.PictureBox()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.tabNotes = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New FocusedTextBox.FocusedTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.navbarGarments = New DevExpress.XtraNavBar.NavBarControl()
        Me.NavBarImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ActiveImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.SummaryPrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStyleActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowAllStyles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabCatalog.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPhotos.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.picSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotes.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActiveImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkExpand
        '
        Me.chkExpand.Location = New System.Drawing.Point(16, 14)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Expand all garment categories"
        Me.chkExpand.Size = New System.Drawing.Size(256, 22)
        Me.chkExpand.TabIndex = 292
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'chkStyleActive
        '
        Me.chkStyleActive.EditValue = True
        Me.chkStyleActive.Location = New System.Drawing.Point(16, 8)
        Me.chkStyleActive.Name = "chkStyleActive"
        Me.chkStyleActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStyleActive.Properties.Appearance.Options.UseFont = True
        Me.chkStyleActive.Properties.Caption = "Style is Active"
        Me.chkStyleActive.Size = New System.Drawing.Size(162, 21)
        Me.chkStyleActive.TabIndex = 102
        '
        'chkShowAllStyles
        '
        Me.chkShowAllStyles.Location = New System.Drawing.Point(16, 49)
        Me.chkShowAllStyles.Name = "chkShowAllStyles"
        Me.chkShowAllStyles.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkShowAllStyles.Properties.Appearance.Options.UseFont = True
        Me.chkShowAllStyles.Properties.Caption = "Show all styles"
        Me.chkShowAllStyles.Size = New System.Drawing.Size(163, 22)
        Me.chkShowAllStyles.TabIndex = 103
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(143, 540)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(91, 17)
        Me.LabelControl2.TabIndex = 59
        Me.LabelControl2.Text = "Body Shape:"
        Me.LabelControl2.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(141, 566)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 17)
        Me.LabelControl4.TabIndex = 108
        Me.LabelControl4.Text = "Difficulty Level:"
        Me.LabelControl4.Visible = False
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(1063, 78)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(567, 159)
        Me.XtraScrollableControl2.TabIndex = 50
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(328, 23)
        Me.tabAll.Name = "tabAll"
        Me.TableLayoutPanel1.SetRowSpan(Me.tabAll, 2)
        Me.tabAll.SelectedTabPage = Me.tabCatalog
        Me.tabAll.Size = New System.Drawing.Size(1454, 785)
        Me.tabAll.TabIndex = 149
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabCatalog, Me.tabSummary, Me.tabPhotos, Me.tabNotes})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabCatalog
        '
        Me.tabCatalog.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCatalog.Appearance.Header.Options.UseFont = True
        Me.tabCatalog.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabCatalog.Appearance.HeaderActive.Options.UseFont = True
        Me.tabCatalog.Controls.Add(Me.webCatalog)
        Me.tabCatalog.ImageOptions.Image = CType(resources.GetObject("tabCatalog.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCatalog.ImageOptions.ImageIndex = 16
        Me.tabCatalog.Name = "tabCatalog"
        Me.tabCatalog.Size = New System.Drawing.Size(1452, 741)
        Me.tabCatalog.Text = "View Catalog"
        '
        'webCatalog
        '
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.IsWebBrowserContextMenuEnabled = False
        Me.webCatalog.Location = New System.Drawing.Point(0, 0)
        Me.webCatalog.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webCatalog.Name = "webCatalog"
        Me.webCatalog.Size = New System.Drawing.Size(1452, 741)
        Me.webCatalog.TabIndex = 1
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl7)
        Me.tabSummary.Controls.Add(Me.XtraScrollableControl2)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1452, 741)
        Me.tabSummary.Tag = "1"
        Me.tabSummary.Text = "Style Summary"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Controls.Add(Me.TableLayoutPanel2)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(1452, 741)
        Me.XtraScrollableControl7.TabIndex = 51
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.40726!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.59273!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl4, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.XtraScrollableControl1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rtfSummary, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1452, 741)
        Me.TableLayoutPanel2.TabIndex = 119
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.CAD3)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(1010, 393)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(439, 345)
        Me.PanelControl4.TabIndex = 41
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(435, 341)
        Me.CAD3.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CAD2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(1010, 43)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(439, 344)
        Me.PanelControl1.TabIndex = 40
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(435, 340)
        Me.CAD2.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.chkStyleActive)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1001, 34)
        Me.XtraScrollableControl1.TabIndex = 119
        '
        'rtfSummary
        '
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Location = New System.Drawing.Point(3, 43)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.TableLayoutPanel2.SetRowSpan(Me.rtfSummary, 2)
        Me.rtfSummary.Size = New System.Drawing.Size(1001, 695)
        Me.rtfSummary.TabIndex = 374
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPE, Me.btnDone, Me.btnHome, Me.btnPatterns, Me.btnUpdate, Me.btnDelete, Me.btnReport, Me.btnEmail, Me.btnPrint, Me.btnHelp, Me.BarSubItem1, Me.btnReprint})
        Me.barTools.MaxItemId = 21
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHome, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPatterns, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUpdate, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReport, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEmail, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPE, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.DrawSizeGrip = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'btnPatterns
        '
        Me.btnPatterns.Caption = "Patterns"
        Me.btnPatterns.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPatterns.Id = 7
        Me.btnPatterns.ImageOptions.Image = CType(resources.GetObject("btnPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPatterns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPatterns.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnPatterns.Tag = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.Caption = "Update"
        Me.btnUpdate.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnUpdate.Id = 8
        Me.btnUpdate.ImageOptions.Image = CType(resources.GetObject("btnUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpdate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnUpdate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Tag = ""
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Print"
        Me.BarSubItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarSubItem1.Id = 17
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.BarSubItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReprint, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print Summary"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Enabled = False
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnReprint
        '
        Me.btnReprint.Caption = "Reprint Patterns"
        Me.btnReprint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReprint.Id = 18
        Me.btnReprint.ImageOptions.Image = CType(resources.GetObject("btnReprint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReprint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnReprint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReprint.Name = "btnReprint"
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnReport
        '
        Me.btnReport.Caption = "Report"
        Me.btnReport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReport.Id = 10
        Me.btnReport.ImageOptions.Image = CType(resources.GetObject("btnReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnReport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Tag = ""
        '
        'btnEmail
        '
        Me.btnEmail.Caption = "Email"
        Me.btnEmail.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnEmail.Id = 11
        Me.btnEmail.ImageOptions.Image = CType(resources.GetObject("btnEmail.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEmail.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnEmail.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Tag = ""
        '
        'btnPE
        '
        Me.btnPE.Caption = "Pattern Design"
        Me.btnPE.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPE.Id = 0
        Me.btnPE.ImageOptions.Image = CType(resources.GetObject("btnPE.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPE.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPE.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPE.Name = "btnPE"
        Me.btnPE.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1785, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 860)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1785, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 811)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1785, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 811)
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'tabPhotos
        '
        Me.tabPhotos.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPhotos.Appearance.Header.Options.UseFont = True
        Me.tabPhotos.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPhotos.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPhotos.Controls.Add(Me.XtraScrollableControl5)
        Me.tabPhotos.ImageOptions.Image = CType(resources.GetObject("tabPhotos.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPhotos.Name = "tabPhotos"
        Me.tabPhotos.Size = New System.Drawing.Size(1452, 741)
        Me.tabPhotos.Text = "Photos"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.btnClear2)
        Me.XtraScrollableControl5.Controls.Add(Me.btnOpen2)
        Me.XtraScrollableControl5.Controls.Add(Me.btnClear1)
        Me.XtraScrollableControl5.Controls.Add(Me.btnOpen1)
        Me.XtraScrollableControl5.Controls.Add(Me.btnClear0)
        Me.XtraScrollableControl5.Controls.Add(Me.btnOpen0)
        Me.XtraScrollableControl5.Controls.Add(Me.btnSave3)
        Me.XtraScrollableControl5.Controls.Add(Me.btnSave2)
        Me.XtraScrollableControl5.Controls.Add(Me.btnSave1)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl8)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl6)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1452, 741)
        Me.XtraScrollableControl5.TabIndex = 19
        '
        'btnClear2
        '
        Me.btnClear2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear2.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear2.Appearance.Options.UseBackColor = True
        Me.btnClear2.Appearance.Options.UseFont = True
        Me.btnClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear2.ImageOptions.Image = CType(resources.GetObject("btnClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear2.Location = New System.Drawing.Point(973, 22)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(37, 42)
        Me.btnClear2.TabIndex = 168
        Me.btnClear2.Tag = "3"
        Me.btnClear2.ToolTip = "Clear Photo"
        '
        'btnOpen2
        '
        Me.btnOpen2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen2.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen2.Appearance.Options.UseBackColor = True
        Me.btnOpen2.Appearance.Options.UseFont = True
        Me.btnOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen2.ImageOptions.Image = CType(resources.GetObject("btnOpen2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen2.Location = New System.Drawing.Point(929, 22)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(37, 42)
        Me.btnOpen2.TabIndex = 166
        Me.btnOpen2.Tag = "3"
        Me.btnOpen2.ToolTip = "Open Photo"
        '
        'btnClear1
        '
        Me.btnClear1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear1.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear1.Appearance.Options.UseBackColor = True
        Me.btnClear1.Appearance.Options.UseFont = True
        Me.btnClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear1.ImageOptions.Image = CType(resources.GetObject("btnClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear1.Location = New System.Drawing.Point(640, 22)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(37, 42)
        Me.btnClear1.TabIndex = 170
        Me.btnClear1.Tag = "2"
        Me.btnClear1.ToolTip = "Clear Photo"
        '
        'btnOpen1
        '
        Me.btnOpen1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen1.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen1.Appearance.Options.UseBackColor = True
        Me.btnOpen1.Appearance.Options.UseFont = True
        Me.btnOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen1.ImageOptions.Image = CType(resources.GetObject("btnOpen1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen1.Location = New System.Drawing.Point(595, 23)
        Me.btnOpen1.Name = "btnOpen1"
        Me.btnOpen1.Size = New System.Drawing.Size(37, 42)
        Me.btnOpen1.TabIndex = 165
        Me.btnOpen1.Tag = "2"
        Me.btnOpen1.ToolTip = "Open Photo"
        '
        'btnClear0
        '
        Me.btnClear0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear0.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear0.Appearance.Options.UseBackColor = True
        Me.btnClear0.Appearance.Options.UseFont = True
        Me.btnClear0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear0.ImageOptions.Image = CType(resources.GetObject("btnClear0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear0.Location = New System.Drawing.Point(306, 22)
        Me.btnClear0.Name = "btnClear0"
        Me.btnClear0.Size = New System.Drawing.Size(37, 42)
        Me.btnClear0.TabIndex = 169
        Me.btnClear0.Tag = "1"
        Me.btnClear0.ToolTip = "Clear Photo"
        '
        'btnOpen0
        '
        Me.btnOpen0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen0.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen0.Appearance.Options.UseBackColor = True
        Me.btnOpen0.Appearance.Options.UseFont = True
        Me.btnOpen0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen0.ImageOptions.Image = CType(resources.GetObject("btnOpen0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen0.Location = New System.Drawing.Point(262, 22)
        Me.btnOpen0.Name = "btnOpen0"
        Me.btnOpen0.Size = New System.Drawing.Size(37, 42)
        Me.btnOpen0.TabIndex = 167
        Me.btnOpen0.Tag = "1"
        Me.btnOpen0.ToolTip = "Open Photo"
        '
        'btnSave3
        '
        Me.btnSave3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave3.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave3.Appearance.Options.UseBackColor = True
        Me.btnSave3.Appearance.Options.UseFont = True
        Me.btnSave3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave3.ImageOptions.Image = CType(resources.GetObject("btnSave3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave3.Location = New System.Drawing.Point(819, 23)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(37, 32)
        Me.btnSave3.TabIndex = 173
        Me.btnSave3.Tag = "3"
        Me.btnSave3.Text = vbCrLf
        Me.btnSave3.ToolTip = "Save"
        Me.btnSave3.Visible = False
        '
        'btnSave2
        '
        Me.btnSave2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave2.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2.Appearance.Options.UseBackColor = True
        Me.btnSave2.Appearance.Options.UseFont = True
        Me.btnSave2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave2.ImageOptions.Image = CType(resources.GetObject("btnSave2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave2.Location = New System.Drawing.Point(489, 23)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(37, 32)
        Me.btnSave2.TabIndex = 172
        Me.btnSave2.Tag = "2"
        Me.btnSave2.Text = vbCrLf
        Me.btnSave2.ToolTip = "Save"
        Me.btnSave2.Visible = False
        '
        'btnSave1
        '
        Me.btnSave1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave1.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave1.Appearance.Options.UseBackColor = True
        Me.btnSave1.Appearance.Options.UseFont = True
        Me.btnSave1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave1.ImageOptions.Image = CType(resources.GetObject("btnSave1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave1.Location = New System.Drawing.Point(149, 23)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(37, 32)
        Me.btnSave1.TabIndex = 171
        Me.btnSave1.Tag = "1"
        Me.btnSave1.Text = vbCrLf
        Me.btnSave1.ToolTip = "Save"
        Me.btnSave1.Visible = False
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.picFront)
        Me.GroupControl8.Location = New System.Drawing.Point(30, 59)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(327, 490)
        Me.GroupControl8.TabIndex = 15
        Me.GroupControl8.Text = "Front View"
        '
        'picFront
        '
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 24)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(323, 464)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 1
        Me.picFront.TabStop = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.picSide)
        Me.GroupControl2.Location = New System.Drawing.Point(697, 59)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(327, 490)
        Me.GroupControl2.TabIndex = 18
        Me.GroupControl2.Text = "Side View"
        '
        'picSide
        '
        Me.picSide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picSide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picSide.Location = New System.Drawing.Point(2, 24)
        Me.picSide.Name = "picSide"
        Me.picSide.Size = New System.Drawing.Size(323, 464)
        Me.picSide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSide.TabIndex = 1
        Me.picSide.TabStop = False
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.picBack)
        Me.GroupControl6.Location = New System.Drawing.Point(363, 59)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(327, 490)
        Me.GroupControl6.TabIndex = 16
        Me.GroupControl6.Text = "Back View"
        '
        'picBack
        '
        Me.picBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(2, 24)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(323, 464)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 1
        Me.picBack.TabStop = False
        '
        'tabNotes
        '
        Me.tabNotes.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabNotes.Appearance.Header.Options.UseFont = True
        Me.tabNotes.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabNotes.Appearance.HeaderActive.Options.UseFont = True
        Me.tabNotes.Controls.Add(Me.XtraScrollableControl4)
        Me.tabNotes.Controls.Add(Me.PictureBox1)
        Me.tabNotes.Controls.Add(Me.PictureBox2)
        Me.tabNotes.Controls.Add(Me.LabelControl2)
        Me.tabNotes.Controls.Add(Me.picStylePicFront)
        Me.tabNotes.Controls.Add(Me.picStylePicBack)
        Me.tabNotes.Controls.Add(Me.LabelControl4)
        Me.tabNotes.ImageOptions.Image = CType(resources.GetObject("tabNotes.ImageOptions.Image"), System.Drawing.Image)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(1452, 741)
        Me.tabNotes.Text = "Notes"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.CAD1)
        Me.XtraScrollableControl4.Controls.Add(Me.GroupControl10)
        Me.XtraScrollableControl4.Controls.Add(Me.GroupControl9)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(1452, 741)
        Me.XtraScrollableControl4.TabIndex = 127
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Location = New System.Drawing.Point(684, 36)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(136, 102)
        Me.CAD1.TabIndex = 143
        Me.CAD1.Visible = False
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(16, 24)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(638, 153)
        Me.GroupControl10.TabIndex = 141
        Me.GroupControl10.Text = "Style Description"
        '
        'txtStyleDescription
        '
        Me.txtStyleDescription.BackColor = System.Drawing.Color.White
        Me.txtStyleDescription.CharacterOnly = False
        Me.txtStyleDescription.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtStyleDescription.EnterKey = True
        Me.txtStyleDescription.Font = New System.Drawing.Font("Verdana", 10.5!)
        Me.txtStyleDescription.ForeColor = System.Drawing.Color.Black
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 24)
        Me.txtStyleDescription.Mandatory = False
        Me.txtStyleDescription.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.NumericOnly = False
        Me.txtStyleDescription.ReplaceApostrophe = True
        Me.txtStyleDescription.ReplaceChar = False
        Me.txtStyleDescription.ReplacePeriod = False
        Me.txtStyleDescription.SelectAllText = False
        Me.txtStyleDescription.Size = New System.Drawing.Size(634, 127)
        Me.txtStyleDescription.TabIndex = 141
        Me.txtStyleDescription.Tag = "0"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Verdana", 10.5!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(210, 156)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.5!)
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
        Me.CopyToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.5!)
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
        Me.PasteToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.5!)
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
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.txtNotes)
        Me.GroupControl9.Location = New System.Drawing.Point(16, 217)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(638, 188)
        Me.GroupControl9.TabIndex = 142
        Me.GroupControl9.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = True
        Me.txtNotes.Font = New System.Drawing.Font("Verdana", 10.5!)
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(2, 24)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = True
        Me.txtNotes.ReplaceChar = False
        Me.txtNotes.ReplacePeriod = False
        Me.txtNotes.SelectAllText = False
        Me.txtNotes.Size = New System.Drawing.Size(634, 162)
        Me.txtNotes.TabIndex = 142
        Me.txtNotes.Tag = "1"
        '
        'PictureBox1
        '
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(559, 545)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(82, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 126
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(470, 544)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 125
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(647, 539)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(93, 44)
        Me.picStylePicFront.TabIndex = 123
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(748, 539)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(93, 44)
        Me.picStylePicBack.TabIndex = 124
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'lblChart
        '
        Me.lblChart.Appearance.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.Appearance.Options.UseFont = True
        Me.lblChart.Location = New System.Drawing.Point(11, 7)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(74, 13)
        Me.lblChart.TabIndex = 2
        Me.lblChart.Text = "Chart Name:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 325.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.navbarGarments, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSepHorz, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.52718!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.47282!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1785, 811)
        Me.TableLayoutPanel1.TabIndex = 150
        '
        'navbarGarments
        '
        Me.navbarGarments.Appearance.Background.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navbarGarments.Appearance.Background.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeader.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navbarGarments.Appearance.GroupHeader.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeaderActive.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.ForeColor = System.Drawing.Color.SaddleBrown
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Options.UseForeColor = True
        Me.navbarGarments.Appearance.Item.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.Item.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.ItemActive.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.navbarGarments.Appearance.ItemHotTracked.ForeColor = System.Drawing.Color.RoyalBlue
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseForeColor = True
        Me.navbarGarments.Appearance.ItemPressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.ItemPressed.Options.UseFont = True
        Me.navbarGarments.BackColor = System.Drawing.Color.Transparent
        Me.navbarGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navbarGarments.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.LargeImages = Me.NavBarImages
        Me.navbarGarments.Location = New System.Drawing.Point(3, 129)
        Me.navbarGarments.Name = "navbarGarments"
        Me.navbarGarments.OptionsNavPane.ExpandedWidth = 319
        Me.navbarGarments.Size = New System.Drawing.Size(319, 679)
        Me.navbarGarments.SmallImages = Me.ActiveImages
        Me.navbarGarments.StoreDefaultPaintStyleName = True
        Me.navbarGarments.TabIndex = 332
        '
        'NavBarImages
        '
        Me.NavBarImages.ImageStream = CType(resources.GetObject("NavBarImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.NavBarImages.Images.SetKeyName(0, "B0.png")
        Me.NavBarImages.Images.SetKeyName(1, "B1.png")
        Me.NavBarImages.Images.SetKeyName(2, "B2.png")
        Me.NavBarImages.Images.SetKeyName(3, "B3.png")
        Me.NavBarImages.Images.SetKeyName(4, "B4.png")
        Me.NavBarImages.Images.SetKeyName(5, "B5.png")
        Me.NavBarImages.Images.SetKeyName(6, "B6.png")
        Me.NavBarImages.Images.SetKeyName(7, "B7.png")
        Me.NavBarImages.Images.SetKeyName(8, "B8.png")
        Me.NavBarImages.Images.SetKeyName(9, "B9.png")
        Me.NavBarImages.Images.SetKeyName(10, "B10.png")
        Me.NavBarImages.Images.SetKeyName(11, "B11.png")
        '
        'ActiveImages
        '
        Me.ActiveImages.ImageStream = CType(resources.GetObject("ActiveImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ActiveImages.Images.SetKeyName(0, "Cancel_16x16.png")
        Me.ActiveImages.Images.SetKeyName(1, "Apply_16x16.png")
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.chkShowAllStyles)
        Me.XtraScrollableControl3.Controls.Add(Me.chkExpand)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(3, 23)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(319, 100)
        Me.XtraScrollableControl3.TabIndex = 333
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblSepHorz, 2)
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(3, 3)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1779, 2)
        Me.lblSepHorz.TabIndex = 335
        '
        'CD1
        '
        Me.CD1.FileName = "OpenFileDialog1"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.SummaryPrintableComponentLink})
        '
        'SummaryPrintableComponentLink
        '
        Me.SummaryPrintableComponentLink.Component = Me.rtfSummary
        Me.SummaryPrintableComponentLink.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmCatalog
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1785, 860)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmCatalog.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmCatalog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Style Catalog"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStyleActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowAllStyles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabCatalog.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPhotos.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.picSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        Me.tabNotes.PerformLayout()
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActiveImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl3.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkStyleActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowAllStyles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents tabPhotos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents tabNotes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents tabCatalog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picSide As System.Windows.Forms.PictureBox
    Friend WithEvents webCatalog As System.Windows.Forms.WebBrowser
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents navbarGarments As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtStyleDescription As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPatterns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEmail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ActiveImages As DevExpress.Utils.ImageCollection
    Friend WithEvents NavBarImages As DevExpress.Utils.ImageCollection
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents SummaryPrintableComponentLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
End Class
