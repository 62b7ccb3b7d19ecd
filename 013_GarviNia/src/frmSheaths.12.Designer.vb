Partial Class frmSheaths
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSheaths))
        Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.Location = New System.Drawing.Point(12, 198)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl83.TabIndex = 26
        Me.LabelControl83.Text = "Shoulder Height:"
        Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl84.Appearance.Options.UseFont = True
        Me.LabelControl84.Location = New System.Drawing.Point(11, 325)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(91, 16)
        Me.LabelControl84.TabIndex = 24
        Me.LabelControl84.Text = "Cb Extension:"
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(12, 114)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl85.TabIndex = 25
        Me.LabelControl85.Text = "Armhole Depth:"
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(12, 36)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(90, 16)
        Me.LabelControl87.TabIndex = 24
        Me.LabelControl87.Text = "Sheath Flare:"
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.Location = New System.Drawing.Point(12, 10)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl89.TabIndex = 23
        Me.LabelControl89.Text = "Sheath Length:"
        '
        'cmbLength
        '
        Me.cmbLength.Location = New System.Drawing.Point(134, 7)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.DropDownRows = 15
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbLength.TabIndex = 22
        '
        'GroupControl42
        '
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl47)
        Me.GroupControl42.Location = New System.Drawing.Point(23, 278)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(212, 183)
        Me.GroupControl42.TabIndex = 139
        Me.GroupControl42.Text = "Neckline Settings"
        '
        'XtraScrollableControl47
        '
        Me.XtraScrollableControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl47.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckSplit)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl95)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl47.Controls.Add(Me.LabelControl125)
        Me.XtraScrollableControl47.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl47.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl47.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl47.Name = "XtraScrollableControl47"
        Me.XtraScrollableControl47.Size = New System.Drawing.Size(208, 158)
        Me.XtraScrollableControl47.TabIndex = 0
        '
        'cmbNeckSplit
        '
        Me.cmbNeckSplit.Location = New System.Drawing.Point(136, 115)
        Me.cmbNeckSplit.Name = "cmbNeckSplit"
        Me.cmbNeckSplit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckSplit.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckSplit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckSplit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckSplit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckSplit.Properties.DropDownRows = 15
        Me.cmbNeckSplit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckSplit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckSplit.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckSplit.TabIndex = 134
        '
        'LabelControl90
        '
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.Location = New System.Drawing.Point(10, 118)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl90.TabIndex = 133
        Me.LabelControl90.Text = "Neck Split:"
        '
        'cmbNeckPoint
        '
        Me.cmbNeckPoint.Location = New System.Drawing.Point(136, 89)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.DropDownRows = 15
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckPoint.TabIndex = 32
        '
        'cmbNeckWidth
        '
        Me.cmbNeckWidth.Location = New System.Drawing.Point(136, 63)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.DropDownRows = 15
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNeckWidth.TabIndex = 31
        '
        'cmbBNeckDepth
        '
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(136, 38)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.DropDownRows = 15
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl95
        '
        Me.LabelControl95.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl95.Appearance.Options.UseFont = True
        Me.LabelControl95.Location = New System.Drawing.Point(10, 92)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl95.TabIndex = 26
        Me.LabelControl95.Text = "Neck Point:"
        '
        'LabelControl96
        '
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl96.TabIndex = 25
        Me.LabelControl96.Text = "Neck Width:"
        '
        'LabelControl98
        '
        Me.LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl98.Appearance.Options.UseFont = True
        Me.LabelControl98.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl98.TabIndex = 24
        Me.LabelControl98.Text = "Back Neck Depth:"
        '
        'LabelControl125
        '
        Me.LabelControl125.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl125.Appearance.Options.UseFont = True
        Me.LabelControl125.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl125.Name = "LabelControl125"
        Me.LabelControl125.Size = New System.Drawing.Size(122, 16)
        Me.LabelControl125.TabIndex = 23
        Me.LabelControl125.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(136, 12)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.DropDownRows = 15
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFNeckDepth.TabIndex = 22
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabPatterns.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabPatterns.Location = New System.Drawing.Point(12, 20)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(620, 750)
        Me.tabPatterns.TabIndex = 19
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary, Me.tabDefaults, Me.tabDimensions})
        Me.tabPatterns.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabPatterns.Transition.TransitionType = SlideFadeTransition3
        '
        'tabPatt
        '
        Me.tabPatt.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatt.Name = "tabPatt"
        Me.tabPatt.Size = New System.Drawing.Size(618, 706)
        Me.tabPatt.Text = "Patterns"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl3, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(618, 706)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'PanelControl1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl1, 2)
        Me.PanelControl1.Controls.Add(Me.CAD1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(612, 417)
        Me.PanelControl1.TabIndex = 1
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 2)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(608, 413)
        Me.CAD1.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CAD3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(312, 426)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(303, 277)
        Me.PanelControl2.TabIndex = 2
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(299, 273)
        Me.CAD3.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.CAD2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(3, 426)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(303, 277)
        Me.PanelControl3.TabIndex = 3
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(299, 273)
        Me.CAD2.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.webPrint)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(618, 706)
        Me.tabSummary.Text = "Style Summary"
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
        Me.rtfSummary.Size = New System.Drawing.Size(618, 706)
        Me.rtfSummary.TabIndex = 374
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc, Me.chkSort})
        Me.barTools.MaxItemId = 29
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDefaults, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSloper, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkSort, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHome.Id = 6
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = "tbHome"
        '
        'tbCharts
        '
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCharts.Id = 7
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = "tbCharts"
        '
        'tbDefaults
        '
        Me.tbDefaults.Caption = "Defaults"
        Me.tbDefaults.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDefaults.Id = 8
        Me.tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDefaults.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Tag = "tbDefaults"
        '
        'tbGuideSheet
        '
        Me.tbGuideSheet.Caption = "Guide Sheet"
        Me.tbGuideSheet.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGuideSheet.Id = 9
        Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.Name = "tbGuideSheet"
        Me.tbGuideSheet.Tag = "tbGuideSheet"
        '
        'tbSloper
        '
        Me.tbSloper.Caption = "Show Overlay"
        Me.tbSloper.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSloper.Id = 10
        Me.tbSloper.ImageOptions.Image = CType(resources.GetObject("tbSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSloper.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSloper.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSloper.Name = "tbSloper"
        Me.tbSloper.Tag = "tbSloper"
        '
        'tbView
        '
        Me.tbView.Caption = "View"
        Me.tbView.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbView.Id = 5
        Me.tbView.ImageOptions.Image = CType(resources.GetObject("tbView.ImageOptions.Image"), System.Drawing.Image)
        Me.tbView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbEase, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.tbView.Name = "tbView"
        '
        'tbZoomAll
        '
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomAll.Id = 0
        Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.Tag = "tbZoomAll"
        '
        'tbZoomWin
        '
        Me.tbZoomWin.Caption = "Zoom Window"
        Me.tbZoomWin.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomWin.Id = 1
        Me.tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomWin.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.Tag = "tbZoomWin"
        '
        'tbFullScreen
        '
        Me.tbFullScreen.Caption = "Full Screen"
        Me.tbFullScreen.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbFullScreen.Id = 2
        Me.tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFullScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFullScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Tag = "tbFullScreen"
        '
        'tbDecimal
        '
        Me.tbDecimal.Caption = "Decimal Chart"
        Me.tbDecimal.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbDecimal.Id = 3
        Me.tbDecimal.ImageOptions.Image = CType(resources.GetObject("tbDecimal.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDecimal.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDecimal.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDecimal.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Tag = "tbDecimal"
        '
        'tbEase
        '
        Me.tbEase.Caption = "Ease Chart"
        Me.tbEase.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbEase.Id = 4
        Me.tbEase.ImageOptions.Image = CType(resources.GetObject("tbEase.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEase.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEase.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEase.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Tag = "tbEase"
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSave.Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSave.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "tbSave"
        '
        'tbPrint
        '
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbPrint.Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.tbPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "tbPrint"
        '
        'chkSort
        '
        Me.chkSort.Caption = "Sort"
        Me.chkSort.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkSort.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.AfterText
        Me.chkSort.Id = 28
        Me.chkSort.ImageOptions.Image = CType(resources.GetObject("chkSort.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSort.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSort.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSort.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSort.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSort.Name = "chkSort"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        '
        'tbCalc
        '
        Me.tbCalc.Caption = "Calc:"
        Me.tbCalc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        Me.tbCalc.Id = 15
        Me.tbCalc.ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCalc.Name = "tbCalc"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1539, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 830)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1539, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 781)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1539, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 781)
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(83, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        '
        'tabDefaults
        '
        Me.tabDefaults.Controls.Add(Me.rtfDefaults)
        Me.tabDefaults.ImageOptions.Image = CType(resources.GetObject("tabDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDefaults.Name = "tabDefaults"
        Me.tabDefaults.Size = New System.Drawing.Size(618, 706)
        Me.tabDefaults.Text = "Defaults"
        '
        'rtfDefaults
        '
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Location = New System.Drawing.Point(0, 0)
        Me.rtfDefaults.MenuManager = Me.barTools
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.ReadOnly = True
        Me.rtfDefaults.Size = New System.Drawing.Size(618, 706)
        Me.rtfDefaults.TabIndex = 374
        '
        'tabDimensions
        '
        Me.tabDimensions.Controls.Add(Me.rtfDimensions)
        Me.tabDimensions.ImageOptions.Image = CType(resources.GetObject("tabDimensions.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDimensions.Name = "tabDimensions"
        Me.tabDimensions.Size = New System.Drawing.Size(618, 706)
        Me.tabDimensions.Text = "Dimensions"
        '
        'rtfDimensions
        '
        Me.rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDimensions.Location = New System.Drawing.Point(0, 0)
        Me.rtfDimensions.MenuManager = Me.barTools
        Me.rtfDimensions.Name = "rtfDimensions"
        Me.rtfDimensions.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.ReadOnly = True
        Me.rtfDimensions.Size = New System.Drawing.Size(618, 706)
        Me.rtfDimensions.TabIndex = 373
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl7.Controls.Add(Me.tabPatterns)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(1539, 781)
        Me.XtraScrollableControl7.TabIndex = 5
        '
        'frmSheaths
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1539, 830)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl7)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.IconOptions.Icon = CType(resources.GetObject("frmSheaths.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmSheaths"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sheaths"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        CType(Me.grpBNecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBNecks.ResumeLayout(False)
        CType(Me.lstBNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        CType(Me.lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        CType(Me.lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBClosure.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        CType(Me.optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpYokes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYokes.ResumeLayout(False)
    End Sub

End Class
