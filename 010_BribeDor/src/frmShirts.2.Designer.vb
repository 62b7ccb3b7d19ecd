Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
        CType(GroupControl25, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl25.SuspendLayout()
        XtraScrollableControl39.SuspendLayout()
        CType(seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl12.SuspendLayout()
        CType(optSheathLength6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbYokeGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optSheathLength1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optSheathLength5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optSheathLength2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optSheathLength3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optHem3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optHem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(optSheathLength4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl14.SuspendLayout()
        XtraScrollableControl48.SuspendLayout()
        CType(seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl38, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl38.SuspendLayout()
        XtraScrollableControl37.SuspendLayout()
        CType(cmbFHemDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbBHemDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl4.SuspendLayout()
        XtraScrollableControl34.SuspendLayout()
        CType(cmbStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl47, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl47.SuspendLayout()
        XtraScrollableControl46.SuspendLayout()
        CType(cmbBYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbFYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl44, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl44.SuspendLayout()
        XtraScrollableControl43.SuspendLayout()
        CType(cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl43.SuspendLayout()
        XtraScrollableControl42.SuspendLayout()
        CType(cmbHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbFacings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl45, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl45.SuspendLayout()
        XtraScrollableControl44.SuspendLayout()
        CType(cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl46, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl46.SuspendLayout()
        XtraScrollableControl45.SuspendLayout()
        CType(cmbZipperType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbTummyAdj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbPleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCasingWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbButton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl42, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl42.SuspendLayout()
        XtraScrollableControl41.SuspendLayout()
        CType(cmbNeckSplit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        XtraScrollableControl2.SuspendLayout()
        SuspendLayout()
        ' 
        ' tabPatterns
        ' 
        tabPatterns.Appearance.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        tabPatterns.Appearance.Options.UseFont = True
        tabPatterns.AppearancePage.Header.Font = New Font("Verdana", 11F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        tabPatterns.AppearancePage.Header.Options.UseFont = True
        tabPatterns.AppearancePage.HeaderActive.Font = New Font("Verdana", 11F, FontStyle.Bold)
        tabPatterns.AppearancePage.HeaderActive.Options.UseFont = True
        tabPatterns.Location = New Point(12, 20)
        tabPatterns.Name = "tabPatterns"
        tabPatterns.SelectedTabPage = tabPatt
        tabPatterns.Size = New Size(620, 750)
        tabPatterns.TabIndex = 19
        tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabPatt, tabSummary, tabDefaults, tabDimensions})
        tabPatterns.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.True
        tabPatterns.Transition.TransitionType = SlideFadeTransition1

        ' 
        ' tabPatt
        ' 
        tabPatt.Controls.Add(TableLayoutPanel2)
        tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), Image)
        tabPatt.Name = "tabPatt"
        tabPatt.Size = New Size(618, 706)
        tabPatt.Text = "Patterns"
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel2.Controls.Add(PanelControl1, 0, 0)
        TableLayoutPanel2.Controls.Add(PanelControl2, 1, 1)
        TableLayoutPanel2.Controls.Add(PanelControl3, 0, 1)
        TableLayoutPanel2.Dock = DockStyle.Fill
        TableLayoutPanel2.Location = New Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 2
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 60F))
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 40F))
        TableLayoutPanel2.Size = New Size(618, 706)
        TableLayoutPanel2.TabIndex = 5
        ' 
        ' PanelControl1
        ' 
        TableLayoutPanel2.SetColumnSpan(PanelControl1, 2)
        PanelControl1.Controls.Add(CAD1)
        PanelControl1.Dock = DockStyle.Fill
        PanelControl1.Location = New Point(3, 3)
        PanelControl1.Name = "PanelControl1"
        PanelControl1.Size = New Size(612, 417)
        PanelControl1.TabIndex = 1
        ' 
        ' CAD1
        ' 
        CAD1.BackColor = Color.White
        CAD1.Dock = DockStyle.Fill
        CAD1.Location = New Point(2, 2)
        CAD1.Margin = New Padding(4)
        CAD1.Name = "CAD1"
        CAD1.Size = New Size(608, 413)
        CAD1.TabIndex = 0
        ' 
        ' PanelControl2
        ' 
        PanelControl2.Controls.Add(CAD3)
        PanelControl2.Dock = DockStyle.Fill
        PanelControl2.Location = New Point(312, 426)
        PanelControl2.Name = "PanelControl2"
        PanelControl2.Size = New Size(303, 277)
        PanelControl2.TabIndex = 2
        ' 
        ' CAD3
        ' 
        CAD3.BackColor = Color.White
        CAD3.Dock = DockStyle.Fill
        CAD3.Location = New Point(2, 2)
        CAD3.Margin = New Padding(4)
        CAD3.Name = "CAD3"
        CAD3.Size = New Size(299, 273)
        CAD3.TabIndex = 0
        ' 
        ' PanelControl3
        ' 
        PanelControl3.Controls.Add(CAD2)
        PanelControl3.Dock = DockStyle.Fill
        PanelControl3.Location = New Point(3, 426)
        PanelControl3.Name = "PanelControl3"
        PanelControl3.Size = New Size(303, 277)
        PanelControl3.TabIndex = 3
        ' 
        ' CAD2
        ' 
        CAD2.BackColor = Color.White
        CAD2.Dock = DockStyle.Fill
        CAD2.Location = New Point(2, 2)
        CAD2.Margin = New Padding(4)
        CAD2.Name = "CAD2"
        CAD2.Size = New Size(299, 273)
        CAD2.TabIndex = 0
        ' 
        ' tabSummary
        ' 
        tabSummary.Controls.Add(rtfSummary)
        tabSummary.Controls.Add(webPrint)
        tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), Image)
        tabSummary.Name = "tabSummary"
        tabSummary.Size = New Size(618, 706)
        tabSummary.Text = "Style Summary"
        ' 
        ' rtfSummary
        ' 
        rtfSummary.Dock = DockStyle.Fill
        rtfSummary.Location = New Point(0, 0)
        rtfSummary.MenuManager = barTools
        rtfSummary.Name = "rtfSummary"
        rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfSummary.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfSummary.ReadOnly = True
        rtfSummary.Size = New Size(618, 706)
        rtfSummary.TabIndex = 374
        ' 
        ' barTools
        ' 
        barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Bar1})
        barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        barTools.DockControls.Add(barDockControlTop)
        barTools.DockControls.Add(barDockControlBottom)
        barTools.DockControls.Add(barDockControlLeft)
        barTools.DockControls.Add(barDockControlRight)
        barTools.Form = Me
        barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {tbZoomAll, tbZoomWin, tbFullScreen, tbDecimal, tbEase, tbView, tbHome, tbCharts, tbDefaults, tbGuideSheet, tbSloper, tbSave, tbPrint, tbHelp, tbCalc, chkSort})
        barTools.MaxItemId = 29
        barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemCalcEdit1})
        ' 
        ' Bar1
        ' 
        Bar1.BarName = "barTools"
        Bar1.DockCol = 0
        Bar1.DockRow = 0
        Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbDefaults, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbSloper, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, chkSort, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Bar1.OptionsBar.AllowQuickCustomization = False
        Bar1.OptionsBar.DisableClose = True
        Bar1.OptionsBar.DisableCustomization = True
        Bar1.OptionsBar.DrawDragBorder = False
        Bar1.OptionsBar.UseWholeRow = True
        Bar1.Text = "Tools"
        ' 
        ' tbHome
        ' 
        tbHome.Caption = "Home"
        tbHome.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbHome.Id = 6
        tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), Image)
        tbHome.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbHome.ItemAppearance.Hovered.Options.UseFont = True
        tbHome.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbHome.ItemAppearance.Normal.Options.UseFont = True
        tbHome.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbHome.ItemAppearance.Pressed.Options.UseFont = True
        tbHome.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbHome.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbHome.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbHome.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbHome.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbHome.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbHome.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbHome.Name = "tbHome"
        tbHome.Tag = "tbHome"
        ' 
        ' tbCharts
        ' 
        tbCharts.Caption = "Charts"
        tbCharts.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbCharts.Id = 7
        tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), Image)
        tbCharts.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbCharts.ItemAppearance.Hovered.Options.UseFont = True
        tbCharts.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbCharts.ItemAppearance.Normal.Options.UseFont = True
        tbCharts.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbCharts.ItemAppearance.Pressed.Options.UseFont = True
        tbCharts.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbCharts.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbCharts.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbCharts.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbCharts.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbCharts.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbCharts.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbCharts.Name = "tbCharts"
        tbCharts.Tag = "tbCharts"
        ' 
        ' tbDefaults
        ' 
        tbDefaults.Caption = "Defaults"
        tbDefaults.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbDefaults.Id = 8
        tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), Image)
        tbDefaults.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbDefaults.ItemAppearance.Hovered.Options.UseFont = True
        tbDefaults.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        tbDefaults.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbDefaults.ItemAppearance.Pressed.Options.UseFont = True
        tbDefaults.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbDefaults.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbDefaults.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbDefaults.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbDefaults.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbDefaults.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbDefaults.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbDefaults.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbDefaults.Name = "tbDefaults"
        tbDefaults.Tag = "tbDefaults"
        ' 
        ' tbGuideSheet
        ' 
        tbGuideSheet.Caption = "Guide Sheet"
        tbGuideSheet.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbGuideSheet.Id = 9
        tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), Image)
        tbGuideSheet.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemAppearance.Hovered.Options.UseFont = True
        tbGuideSheet.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
        tbGuideSheet.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemAppearance.Pressed.Options.UseFont = True
        tbGuideSheet.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbGuideSheet.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbGuideSheet.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbGuideSheet.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbGuideSheet.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbGuideSheet.Name = "tbGuideSheet"
        tbGuideSheet.Tag = "tbGuideSheet"
        ' 
        ' tbSloper
        ' 
        tbSloper.Caption = "Show Overlay"
        tbSloper.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbSloper.Id = 10
        tbSloper.ImageOptions.Image = CType(resources.GetObject("tbSloper.ImageOptions.Image"), Image)
        tbSloper.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbSloper.ItemAppearance.Hovered.Options.UseFont = True
        tbSloper.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbSloper.ItemAppearance.Normal.Options.UseFont = True
        tbSloper.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbSloper.ItemAppearance.Pressed.Options.UseFont = True
        tbSloper.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbSloper.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbSloper.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbSloper.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbSloper.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbSloper.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbSloper.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbSloper.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbSloper.Name = "tbSloper"
        tbSloper.Tag = "tbSloper"
        ' 
        ' tbView
        ' 
        tbView.Caption = "View"
        tbView.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbView.Id = 5
        tbView.ImageOptions.Image = CType(resources.GetObject("tbView.ImageOptions.Image"), Image)
        tbView.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbView.ItemAppearance.Hovered.Options.UseFont = True
        tbView.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbView.ItemAppearance.Normal.Options.UseFont = True
        tbView.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbView.ItemAppearance.Pressed.Options.UseFont = True
        tbView.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbView.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbView.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbView.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbView.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbView.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbView.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, tbEase, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        tbView.Name = "tbView"
        ' 
        ' tbZoomAll
        ' 
        tbZoomAll.Caption = "Zoom All"
        tbZoomAll.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbZoomAll.Id = 0
        tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), Image)
        tbZoomAll.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemAppearance.Hovered.Options.UseFont = True
        tbZoomAll.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemAppearance.Normal.Options.UseFont = True
        tbZoomAll.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemAppearance.Pressed.Options.UseFont = True
        tbZoomAll.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbZoomAll.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbZoomAll.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbZoomAll.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbZoomAll.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbZoomAll.Name = "tbZoomAll"
        tbZoomAll.Tag = "tbZoomAll"
        ' 
        ' tbZoomWin
        ' 
        tbZoomWin.Caption = "Zoom Window"
        tbZoomWin.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbZoomWin.Id = 1
        tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), Image)
        tbZoomWin.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemAppearance.Hovered.Options.UseFont = True
        tbZoomWin.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemAppearance.Normal.Options.UseFont = True
        tbZoomWin.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemAppearance.Pressed.Options.UseFont = True
        tbZoomWin.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbZoomWin.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbZoomWin.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbZoomWin.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbZoomWin.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbZoomWin.Name = "tbZoomWin"
        tbZoomWin.Tag = "tbZoomWin"
        ' 
        ' tbFullScreen
        ' 
        tbFullScreen.Caption = "Full Screen"
        tbFullScreen.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbFullScreen.Id = 2
        tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), Image)
        tbFullScreen.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemAppearance.Hovered.Options.UseFont = True
        tbFullScreen.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemAppearance.Normal.Options.UseFont = True
        tbFullScreen.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemAppearance.Pressed.Options.UseFont = True
        tbFullScreen.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbFullScreen.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbFullScreen.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbFullScreen.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbFullScreen.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbFullScreen.Name = "tbFullScreen"
        tbFullScreen.Tag = "tbFullScreen"
        ' 
        ' tbDecimal
        ' 
        tbDecimal.Caption = "Decimal Chart"
        tbDecimal.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbDecimal.Id = 3
        tbDecimal.ImageOptions.Image = CType(resources.GetObject("tbDecimal.ImageOptions.Image"), Image)
        tbDecimal.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbDecimal.ItemAppearance.Hovered.Options.UseFont = True
        tbDecimal.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbDecimal.ItemAppearance.Normal.Options.UseFont = True
        tbDecimal.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbDecimal.ItemAppearance.Pressed.Options.UseFont = True
        tbDecimal.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbDecimal.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbDecimal.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbDecimal.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbDecimal.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbDecimal.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbDecimal.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbDecimal.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbDecimal.Name = "tbDecimal"
        tbDecimal.Tag = "tbDecimal"
        ' 
        ' tbEase
        ' 
        tbEase.Caption = "Ease Chart"
        tbEase.CategoryGuid = New Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        tbEase.Id = 4
        tbEase.ImageOptions.Image = CType(resources.GetObject("tbEase.ImageOptions.Image"), Image)
        tbEase.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbEase.ItemAppearance.Hovered.Options.UseFont = True
        tbEase.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbEase.ItemAppearance.Normal.Options.UseFont = True
        tbEase.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbEase.ItemAppearance.Pressed.Options.UseFont = True
        tbEase.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbEase.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbEase.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbEase.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbEase.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbEase.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbEase.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbEase.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbEase.Name = "tbEase"
        tbEase.Tag = "tbEase"
        ' 
        ' tbSave
        ' 
        tbSave.Caption = "Save"
        tbSave.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbSave.Id = 11
        tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), Image)
        tbSave.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbSave.ItemAppearance.Hovered.Options.UseFont = True
        tbSave.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbSave.ItemAppearance.Normal.Options.UseFont = True
        tbSave.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbSave.ItemAppearance.Pressed.Options.UseFont = True
        tbSave.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbSave.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbSave.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbSave.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbSave.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbSave.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbSave.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbSave.Name = "tbSave"
        tbSave.Tag = "tbSave"
        ' 
        ' tbPrint
        ' 
        tbPrint.Caption = "Print"
        tbPrint.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbPrint.Id = 12
        tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), Image)
        tbPrint.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbPrint.ItemAppearance.Hovered.Options.UseFont = True
        tbPrint.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbPrint.ItemAppearance.Normal.Options.UseFont = True
        tbPrint.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbPrint.ItemAppearance.Pressed.Options.UseFont = True
        tbPrint.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbPrint.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbPrint.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbPrint.ItemInMenuAppearance.Hovered.Options.UseFont = True
        tbPrint.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        tbPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        tbPrint.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbPrint.ItemInMenuAppearance.Pressed.Options.UseFont = True
        tbPrint.Name = "tbPrint"
        tbPrint.Tag = "tbPrint"
        ' 
        ' chkSort
        ' 
        chkSort.Caption = "Sort"
        chkSort.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        chkSort.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        chkSort.Id = 28
        chkSort.ImageOptions.Image = CType(resources.GetObject("chkSort.ImageOptions.Image"), Image)
        chkSort.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        chkSort.ItemAppearance.Hovered.Options.UseFont = True
        chkSort.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        chkSort.ItemAppearance.Normal.Options.UseFont = True
        chkSort.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        chkSort.ItemAppearance.Pressed.Options.UseFont = True
        chkSort.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        chkSort.ItemInMenuAppearance.Disabled.Options.UseFont = True
        chkSort.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
        chkSort.ItemInMenuAppearance.Hovered.Options.UseFont = True
        chkSort.ItemInMenuAppearance.Normal.Font = New Font("Verdana", 11F)
        chkSort.ItemInMenuAppearance.Normal.Options.UseFont = True
        chkSort.ItemInMenuAppearance.Pressed.Font = New Font("Verdana", 11F)
        chkSort.ItemInMenuAppearance.Pressed.Options.UseFont = True
        chkSort.Name = "chkSort"
        ' 
        ' tbHelp
        ' 
        tbHelp.Caption = "Help"
        tbHelp.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        tbHelp.Id = 13
        tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), Image)
        tbHelp.ItemAppearance.Hovered.Font = New Font("Verdana", 11F)
        tbHelp.ItemAppearance.Hovered.Options.UseFont = True
        tbHelp.ItemAppearance.Normal.Font = New Font("Verdana", 11F)
        tbHelp.ItemAppearance.Normal.Options.UseFont = True
        tbHelp.ItemAppearance.Pressed.Font = New Font("Verdana", 11F)
        tbHelp.ItemAppearance.Pressed.Options.UseFont = True
        tbHelp.ItemInMenuAppearance.Disabled.Font = New Font("Verdana", 11F)
        tbHelp.ItemInMenuAppearance.Disabled.Options.UseFont = True
        tbHelp.ItemInMenuAppearance.Hovered.Font = New Font("Verdana", 11F)
    End Sub
End Class
