<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabPage()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSloper = New DevExpress.XtraBars.BarCheckItem()
        Me.chkFlip = New DevExpress.XtraBars.BarCheckItem()
        Me.chkSquare = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuPrint = New DevExpress.XtraBars.BarSubItem()
        Me.btnPrintPatterns = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintSummary = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuLineColor = New DevExpress.XtraBars.BarSubItem()
        Me.btnBlack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPink = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFullColor = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSettings = New DevExpress.XtraBars.BarSubItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.picSide = New System.Windows.Forms.PictureBox()
        Me.picSwatch = New System.Windows.Forms.PictureBox()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.CD1 = New System.Windows.Forms.SaveFileDialog()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.SummaryPrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.GSPrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabPatterns.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CADAll
        '
        Me.CADAll.BackColor = System.Drawing.Color.White
        Me.CADAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADAll.Location = New System.Drawing.Point(21, 25)
        Me.CADAll.Margin = New System.Windows.Forms.Padding(4)
        Me.CADAll.Name = "CADAll"
        Me.CADAll.Size = New System.Drawing.Size(780, 578)
        Me.CADAll.TabIndex = 0
        '
        'CADPocket
        '
        Me.CADPocket.BackColor = System.Drawing.Color.White
        Me.CADPocket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADPocket.Location = New System.Drawing.Point(559, 59)
        Me.CADPocket.Margin = New System.Windows.Forms.Padding(4)
        Me.CADPocket.Name = "CADPocket"
        Me.CADPocket.Size = New System.Drawing.Size(65, 40)
        Me.CADPocket.TabIndex = 1
        Me.CADPocket.Visible = False
        '
        'CADLower
        '
        Me.CADLower.BackColor = System.Drawing.Color.White
        Me.CADLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADLower.Location = New System.Drawing.Point(559, 151)
        Me.CADLower.Margin = New System.Windows.Forms.Padding(4)
        Me.CADLower.Name = "CADLower"
        Me.CADLower.Size = New System.Drawing.Size(65, 40)
        Me.CADLower.TabIndex = 2
        Me.CADLower.Visible = False
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADCollar.Location = New System.Drawing.Point(488, 151)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(65, 40)
        Me.CADCollar.TabIndex = 3
        Me.CADCollar.Visible = False
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADSleeve.Location = New System.Drawing.Point(559, 105)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(65, 40)
        Me.CADSleeve.TabIndex = 4
        Me.CADSleeve.Visible = False
        '
        'CADFacing
        '
        Me.CADFacing.BackColor = System.Drawing.Color.White
        Me.CADFacing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADFacing.Location = New System.Drawing.Point(488, 105)
        Me.CADFacing.Margin = New System.Windows.Forms.Padding(4)
        Me.CADFacing.Name = "CADFacing"
        Me.CADFacing.Size = New System.Drawing.Size(65, 40)
        Me.CADFacing.TabIndex = 13
        Me.CADFacing.Visible = False
        '
        'CADTorso
        '
        Me.CADTorso.BackColor = System.Drawing.Color.White
        Me.CADTorso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADTorso.Location = New System.Drawing.Point(488, 59)
        Me.CADTorso.Margin = New System.Windows.Forms.Padding(4)
        Me.CADTorso.Name = "CADTorso"
        Me.CADTorso.Size = New System.Drawing.Size(65, 40)
        Me.CADTorso.TabIndex = 12
        Me.CADTorso.Visible = False
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(12, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabPatterns
        Me.tabAll.Size = New System.Drawing.Size(1120, 674)
        Me.tabAll.TabIndex = 21
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatterns, Me.tabSummary})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabPatterns
        '
        Me.tabPatterns.Controls.Add(Me.CADAll)
        Me.tabPatterns.Controls.Add(Me.CAD3)
        Me.tabPatterns.Controls.Add(Me.CAD2)
        Me.tabPatterns.ImageOptions.Image = CType(resources.GetObject("tabPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.Size = New System.Drawing.Size(1118, 630)
        Me.tabPatterns.Text = "View Patterns"
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD3.Location = New System.Drawing.Point(813, 318)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(285, 285)
        Me.CAD3.TabIndex = 15
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD2.Location = New System.Drawing.Point(813, 25)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(285, 285)
        Me.CAD2.TabIndex = 14
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.CADCollar)
        Me.tabSummary.Controls.Add(Me.CADPocket)
        Me.tabSummary.Controls.Add(Me.picSide)
        Me.tabSummary.Controls.Add(Me.picSwatch)
        Me.tabSummary.Controls.Add(Me.CADSleeve)
        Me.tabSummary.Controls.Add(Me.picStylePicBack)
        Me.tabSummary.Controls.Add(Me.picBack)
        Me.tabSummary.Controls.Add(Me.CADFacing)
        Me.tabSummary.Controls.Add(Me.picStylePicFront)
        Me.tabSummary.Controls.Add(Me.CADTorso)
        Me.tabSummary.Controls.Add(Me.picFront)
        Me.tabSummary.Controls.Add(Me.CADLower)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1118, 630)
        Me.tabSummary.Text = "View Summary"
        '
        'rtfSummary
        '
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Location = New System.Drawing.Point(0, 0)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.rtfSummary.Size = New System.Drawing.Size(1118, 630)
        Me.rtfSummary.TabIndex = 375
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnPrintSummary, Me.btnBack, Me.btnPrintPatterns, Me.btnHelp, Me.lblScreen, Me.chkSloper, Me.chkFlip, Me.chkSquare, Me.mnuPrint, Me.mnuLineColor, Me.btnBlack, Me.btnPink, Me.btnFullColor, Me.mnuSettings})
        Me.barTools.MaxItemId = 28
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSloper, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkFlip, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSquare, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBack.Id = 10
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag = ""
        '
        'chkSloper
        '
        Me.chkSloper.Caption = "Print Overlay"
        Me.chkSloper.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSloper.CheckBoxVisibilityInMenu = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSloper.Id = 19
        Me.chkSloper.ImageOptions.Image = CType(resources.GetObject("chkSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSloper.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSloper.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSloper.Name = "chkSloper"
        '
        'chkFlip
        '
        Me.chkFlip.Caption = "Flip Patterns"
        Me.chkFlip.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkFlip.Id = 20
        Me.chkFlip.ImageOptions.Image = CType(resources.GetObject("chkFlip.ImageOptions.Image"), System.Drawing.Image)
        Me.chkFlip.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemAppearance.Normal.Options.UseFont = True
        Me.chkFlip.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkFlip.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkFlip.Name = "chkFlip"
        '
        'chkSquare
        '
        Me.chkSquare.Caption = "Print Square"
        Me.chkSquare.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSquare.Id = 21
        Me.chkSquare.ImageOptions.Image = CType(resources.GetObject("chkSquare.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSquare.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSquare.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSquare.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSquare.Name = "chkSquare"
        '
        'mnuPrint
        '
        Me.mnuPrint.Caption = "Print"
        Me.mnuPrint.Id = 22
        Me.mnuPrint.ImageOptions.Image = CType(resources.GetObject("mnuPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrintPatterns, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrintSummary, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.mnuPrint.Name = "mnuPrint"
        '
        'btnPrintPatterns
        '
        Me.btnPrintPatterns.Caption = "Print Patterns"
        Me.btnPrintPatterns.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrintPatterns.Id = 12
        Me.btnPrintPatterns.ImageOptions.Image = CType(resources.GetObject("btnPrintPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintPatterns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrintPatterns.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintPatterns.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrintPatterns.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintPatterns.Name = "btnPrintPatterns"
        Me.btnPrintPatterns.Tag = ""
        '
        'btnPrintSummary
        '
        Me.btnPrintSummary.Caption = "Print Summary"
        Me.btnPrintSummary.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrintSummary.Id = 7
        Me.btnPrintSummary.ImageOptions.Image = CType(resources.GetObject("btnPrintSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintSummary.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrintSummary.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintSummary.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrintSummary.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintSummary.Name = "btnPrintSummary"
        Me.btnPrintSummary.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1137, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 752)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1137, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 703)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1137, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 703)
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Print"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuLineColor
        '
        Me.mnuLineColor.Caption = "Line Color"
        Me.mnuLineColor.Id = 23
        Me.mnuLineColor.ImageOptions.Image = CType(resources.GetObject("mnuLineColor.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuLineColor.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuLineColor.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuLineColor.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuLineColor.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuLineColor.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBlack, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPink, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnFullColor, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.mnuLineColor.Name = "mnuLineColor"
        '
        'btnBlack
        '
        Me.btnBlack.Caption = "Black"
        Me.btnBlack.Id = 24
        Me.btnBlack.ImageOptions.Image = CType(resources.GetObject("btnBlack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBlack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBlack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBlack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnBlack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBlack.Name = "btnBlack"
        '
        'btnPink
        '
        Me.btnPink.Caption = "Hot Pink"
        Me.btnPink.Id = 25
        Me.btnPink.ImageOptions.Image = CType(resources.GetObject("btnPink.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPink.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPink.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPink.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPink.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPink.Name = "btnPink"
        '
        'btnFullColor
        '
        Me.btnFullColor.Caption = "Full Color"
        Me.btnFullColor.Id = 26
        Me.btnFullColor.ImageOptions.Image = CType(resources.GetObject("btnFullColor.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFullColor.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnFullColor.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFullColor.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnFullColor.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnFullColor.Name = "btnFullColor"
        '
        'mnuSettings
        '
        Me.mnuSettings.Caption = "Settings"
        Me.mnuSettings.Id = 27
        Me.mnuSettings.ImageOptions.Image = CType(resources.GetObject("mnuSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSettings.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSettings.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.mnuSettings.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuSettings.Name = "mnuSettings"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'picSide
        '
        Me.picSide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picSide.Location = New System.Drawing.Point(810, 151)
        Me.picSide.Name = "picSide"
        Me.picSide.Size = New System.Drawing.Size(76, 40)
        Me.picSide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSide.TabIndex = 127
        Me.picSide.TabStop = False
        Me.picSide.Visible = False
        '
        'picSwatch
        '
        Me.picSwatch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picSwatch.Location = New System.Drawing.Point(714, 152)
        Me.picSwatch.Name = "picSwatch"
        Me.picSwatch.Size = New System.Drawing.Size(89, 39)
        Me.picSwatch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSwatch.TabIndex = 126
        Me.picSwatch.TabStop = False
        Me.picSwatch.Visible = False
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(810, 59)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(76, 41)
        Me.picStylePicBack.TabIndex = 123
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'picBack
        '
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(810, 106)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(76, 40)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 125
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(714, 59)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(89, 41)
        Me.picStylePicFront.TabIndex = 122
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'picFront
        '
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(714, 106)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(89, 40)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 124
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1137, 703)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.SummaryPrintableComponentLink1, Me.GSPrintableComponentLink1})
        '
        'SummaryPrintableComponentLink1
        '
        Me.SummaryPrintableComponentLink1.Component = Me.rtfSummary
        Me.SummaryPrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'GSPrintableComponentLink1
        '
        Me.GSPrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmPrint
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1137, 752)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmPrint.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabPatterns.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CD1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents picSwatch As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicBack As System.Windows.Forms.PictureBox
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As System.Windows.Forms.PictureBox
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents picSide As System.Windows.Forms.PictureBox
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintPatterns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents SummaryPrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents GSPrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents chkSloper As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkFlip As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents chkSquare As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuLineColor As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuPrint As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnBlack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPink As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFullColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSettings As DevExpress.XtraBars.BarSubItem
End Class
