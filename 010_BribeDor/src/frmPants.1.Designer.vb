Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    ' The Patterns page with its three drawings, the Style Summary page and the toolbar, which the
    ' form's other designer parts leave out (laid out as frmJumpsuits.2.Designer.vb lays out its own).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart1()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold) : Me.tabPatterns.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabPatterns.Location = New System.Drawing.Point(12, 20) : Me.tabPatterns.Size = New System.Drawing.Size(620, 750)
        Me.tabPatterns.Name = "tabPatterns" : Me.tabPatterns.TabIndex = 20
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary, Me.tabDefaults, Me.tabDimensions})
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatt.Controls.Add(Me.TableLayoutPanel2) : Me.tabPatt.Name = "tabPatt" : Me.tabPatt.Text = "Patterns"
        Me.tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        ' the pattern pieces (CAD1) above, the front and back drawings (CAD2, CAD3) side by side below
        Me.TableLayoutPanel2.ColumnCount = 2 : Me.TableLayoutPanel2.RowCount = 2 : Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl1, 0, 0) : Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl3, 0, 1) : Me.TableLayoutPanel2.Controls.Add(Me.PanelControl2, 1, 1)
        Me.PanelControl1.Controls.Add(Me.CAD1) : Me.PanelControl2.Controls.Add(Me.CAD3) : Me.PanelControl3.Controls.Add(Me.CAD2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill : Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill : Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill : Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill : Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Name = "CAD1" : Me.CAD2.Name = "CAD2" : Me.CAD3.Name = "CAD3"
        Me.CAD1.BackColor = System.Drawing.Color.White : Me.CAD2.BackColor = System.Drawing.Color.White : Me.CAD3.BackColor = System.Drawing.Color.White
        Me.tabSummary.Controls.Add(Me.rtfSummary) : Me.tabSummary.Controls.Add(Me.webPrint)
        Me.tabSummary.Name = "tabSummary" : Me.tabSummary.Text = "Style Summary"
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill : Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary" : Me.rtfSummary.ReadOnly = True
        ' the toolbar: Home, Charts, Defaults, Guide Sheet, the overlay, View, Save, Print, Sort, Help and the calculator
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc, Me.chkSort})
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        Me.Bar1.BarName = "barTools" : Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top : Me.Bar1.Text = "Tools"
        Me.Bar1.OptionsBar.UseWholeRow = True : Me.Bar1.OptionsBar.DrawDragBorder = False
        Dim glyph As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDefaults, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSloper, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSort, "", True, True, True, 0, Nothing, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, glyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, glyph)})
        Me.tbHome.Caption = "Home" : Me.tbHome.Name = "tbHome" : Me.tbHome.Tag = "tbHome" : Me.tbHome.Id = 6
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Caption = "Charts" : Me.tbCharts.Name = "tbCharts" : Me.tbCharts.Tag = "tbCharts" : Me.tbCharts.Id = 7
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.Caption = "Defaults" : Me.tbDefaults.Name = "tbDefaults" : Me.tbDefaults.Tag = "tbDefaults" : Me.tbDefaults.Id = 8
        Me.tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.Caption = "Guide Sheet" : Me.tbGuideSheet.Name = "tbGuideSheet" : Me.tbGuideSheet.Tag = "tbGuideSheet" : Me.tbGuideSheet.Id = 9
        Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSloper.Caption = "Show Overlay" : Me.tbSloper.Name = "tbSloper" : Me.tbSloper.Tag = "tbSloper" : Me.tbSloper.Id = 10
        Me.tbSloper.ImageOptions.Image = CType(resources.GetObject("tbSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!) : Me.tbSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.Caption = "View"
    End Sub

End Class
