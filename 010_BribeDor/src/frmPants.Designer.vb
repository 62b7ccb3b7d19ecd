Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Dim SlideFadeTransition2 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.tbView.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbView.Id = 5
        Me.tbView.ImageOptions.Image = CType(resources.GetObject("tbView.ImageOptions.Image"), System.Drawing.Image)
        Me.tbView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbEase, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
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
        Me.barDockControlTop.Size = New System.Drawing.Size(1439, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 836)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1439, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 787)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1439, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 787)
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
        Me.tabDefaults.Size = New System.Drawing.Size(618, 806)
        Me.tabDefaults.Text = "Defaults"
        '
        'rtfDefaults
        '
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Location = New System.Drawing.Point(0, 0)
        Me.rtfDefaults.MenuManager = Me.barTools
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.ReadOnly = True
        Me.rtfDefaults.Size = New System.Drawing.Size(618, 806)
        Me.rtfDefaults.TabIndex = 374
        '
        'tabDimensions
        '
        Me.tabDimensions.Controls.Add(Me.rtfDimensions)
        Me.tabDimensions.ImageOptions.Image = CType(resources.GetObject("tabDimensions.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDimensions.Name = "tabDimensions"
        Me.tabDimensions.Size = New System.Drawing.Size(618, 806)
        Me.tabDimensions.Text = "Dimensions"
        '
        'rtfDimensions
        '
        Me.rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDimensions.Location = New System.Drawing.Point(0, 0)
        Me.rtfDimensions.MenuManager = Me.barTools
        Me.rtfDimensions.Name = "rtfDimensions"
        Me.rtfDimensions.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDimensions.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.ReadOnly = True
        Me.rtfDimensions.Size = New System.Drawing.Size(618, 806)
        Me.rtfDimensions.TabIndex = 373
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(646, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.XtraTabPage1
        Me.tabAll.Size = New System.Drawing.Size(790, 750)
        Me.tabAll.TabIndex = 21
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage4, Me.XtraTabPage7})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition2
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.AutoScroll = True
        Me.XtraTabPage1.Controls.Add(Me.GroupControl22)
        Me.XtraTabPage1.Controls.Add(Me.grpSideseam)
        Me.XtraTabPage1.Controls.Add(Me.grpUFDarts)
        Me.XtraTabPage1.Controls.Add(Me.grpUClosure)
        Me.XtraTabPage1.Controls.Add(Me.optClosure11)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl15)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl14)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl39)
        Me.XtraTabPage1.Controls.Add(Me.grpBCrotch)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.ImageOptions.Image = CType(resources.GetObject("XtraTabPage1.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(788, 706)
        Me.XtraTabPage1.Text = "Style"
        '
        'GroupControl22
        '
        Me.GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstMainStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(17, 10)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(153, 486)
        Me.GroupControl22.TabIndex = 364
        Me.GroupControl22.Text = "Style"
        '
        'lstMainStyles
        '
        Me.lstMainStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstMainStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMainStyles.Appearance.Options.UseBackColor = True
        Me.lstMainStyles.Appearance.Options.UseFont = True
        Me.lstMainStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstMainStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstMainStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstMainStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstMainStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstMainStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstMainStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstMainStyles.AppearanceSelected.Options.UseFont = True
        Me.lstMainStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMainStyles.ImageList = Me.imgStyles
        Me.lstMainStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstMainStyles.Name = "lstMainStyles"
        Me.lstMainStyles.Size = New System.Drawing.Size(149, 461)
        Me.lstMainStyles.TabIndex = 361
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "b1.png")
        Me.imgStyles.Images.SetKeyName(1, "b2.png")
        Me.imgStyles.Images.SetKeyName(2, "b3.png")
        Me.imgStyles.Images.SetKeyName(3, "b4.png")
        Me.imgStyles.Images.SetKeyName(4, "b5.png")
        Me.imgStyles.Images.SetKeyName(5, "b6.png")
        Me.imgStyles.Images.SetKeyName(6, "b7.png")
        Me.imgStyles.Images.SetKeyName(7, "b8.png")
        Me.imgStyles.Images.SetKeyName(8, "b9.png")
        Me.imgStyles.Images.SetKeyName(9, "b10.png")
        '
        'grpSideseam
        '
        Me.grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSideseam.Appearance.Options.UseBackColor = True
        Me.grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSideseam.AppearanceCaption.Options.UseFont = True
        Me.grpSideseam.Controls.Add(Me.XtraScrollableControl9)
        Me.grpSideseam.Location = New System.Drawing.Point(512, 510)
        Me.grpSideseam.Name = "grpSideseam"
        Me.grpSideseam.Size = New System.Drawing.Size(132, 127)
        Me.grpSideseam.TabIndex = 46
        Me.grpSideseam.Text = "Waist Fit"
        Me.grpSideseam.Visible = False
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optWaistFit3)
        Me.XtraScrollableControl9.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl9.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(128, 102)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Enabled = False
        Me.optWaistFit3.Location = New System.Drawing.Point(10, 67)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit3.TabIndex = 1
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Enabled = False
        Me.optWaistFit2.Location = New System.Drawing.Point(10, 40)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Semi Fitted"
        Me.optWaistFit2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit2.TabIndex = 1
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Enabled = False
        Me.optWaistFit1.Location = New System.Drawing.Point(10, 14)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.Tag = "1"
        '
        'grpUFDarts
        '
        Me.grpUFDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUFDarts.Appearance.Options.UseBackColor = True
        Me.grpUFDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUFDarts.AppearanceCaption.Options.UseFont = True
        Me.grpUFDarts.Controls.Add(Me.XtraScrollableControl8)
        Me.grpUFDarts.Location = New System.Drawing.Point(330, 10)
        Me.grpUFDarts.Name = "grpUFDarts"
        Me.grpUFDarts.Size = New System.Drawing.Size(132, 241)
        Me.grpUFDarts.TabIndex = 8
        Me.grpUFDarts.Text = "Waistline"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist7)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist8)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist4)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist6)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist5)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist3)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist2)
        Me.XtraScrollableControl8.Controls.Add(Me.optWaist1)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(128, 216)
        Me.XtraScrollableControl8.TabIndex = 0
        '
        'optWaist7
        '
        Me.optWaist7.Location = New System.Drawing.Point(10, 127)
        Me.optWaist7.Name = "optWaist7"
        Me.optWaist7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist7.Properties.Appearance.Options.UseFont = True
        Me.optWaist7.Properties.Caption = "Drawstring"
        Me.optWaist7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist7.Properties.RadioGroupIndex = 1
        Me.optWaist7.Size = New System.Drawing.Size(105, 20)
        Me.optWaist7.TabIndex = 13
        Me.optWaist7.TabStop = False
        Me.optWaist7.Tag = "7"
        '
        'optWaist8
        '
        Me.optWaist8.Location = New System.Drawing.Point(10, 152)
        Me.optWaist8.Name = "optWaist8"
        Me.optWaist8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist8.Properties.Appearance.Options.UseFont = True
        Me.optWaist8.Properties.Caption = "Ribbing"
        Me.optWaist8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist8.Properties.RadioGroupIndex = 1
        Me.optWaist8.Size = New System.Drawing.Size(105, 20)
        Me.optWaist8.TabIndex = 12
        Me.optWaist8.TabStop = False
        Me.optWaist8.Tag = "8"
        '
        'optWaist4
        '
        Me.optWaist4.Location = New System.Drawing.Point(10, 77)
        Me.optWaist4.Name = "optWaist4"
        Me.optWaist4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist4.Properties.Appearance.Options.UseFont = True
        Me.optWaist4.Properties.Caption = "Elastic Back"
        Me.optWaist4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist4.Properties.RadioGroupIndex = 1
        Me.optWaist4.Size = New System.Drawing.Size(105, 20)
        Me.optWaist4.TabIndex = 11
        Me.optWaist4.TabStop = False
        Me.optWaist4.Tag = "4"
        '
        'optWaist6
        '
        Me.optWaist6.Location = New System.Drawing.Point(10, 177)
        Me.optWaist6.Name = "optWaist6"
        Me.optWaist6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist6.Properties.Appearance.Options.UseFont = True
        Me.optWaist6.Properties.Caption = "Contoured"
        Me.optWaist6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist6.Properties.RadioGroupIndex = 1
        Me.optWaist6.Size = New System.Drawing.Size(105, 20)
        Me.optWaist6.TabIndex = 8
        Me.optWaist6.TabStop = False
        Me.optWaist6.Tag = "6"
        '
        'optWaist5
        '
        Me.optWaist5.Location = New System.Drawing.Point(10, 102)
        Me.optWaist5.Name = "optWaist5"
        Me.optWaist5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist5.Properties.Appearance.Options.UseFont = True
        Me.optWaist5.Properties.Caption = "Elastic Front"
        Me.optWaist5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist5.Properties.RadioGroupIndex = 1
        Me.optWaist5.Size = New System.Drawing.Size(105, 20)
        Me.optWaist5.TabIndex = 7
        Me.optWaist5.TabStop = False
        Me.optWaist5.Tag = "5"
        '
        'optWaist3
        '
        Me.optWaist3.Location = New System.Drawing.Point(10, 52)
        Me.optWaist3.Name = "optWaist3"
        Me.optWaist3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist3.Properties.Appearance.Options.UseFont = True
        Me.optWaist3.Properties.Caption = "Full Elastic"
        Me.optWaist3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist3.Properties.RadioGroupIndex = 1
        Me.optWaist3.Size = New System.Drawing.Size(105, 20)
        Me.optWaist3.TabIndex = 6
        Me.optWaist3.TabStop = False
        Me.optWaist3.Tag = "3"
        '
        'optWaist2
        '
        Me.optWaist2.Location = New System.Drawing.Point(10, 27)
        Me.optWaist2.Name = "optWaist2"
        Me.optWaist2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist2.Properties.Appearance.Options.UseFont = True
        Me.optWaist2.Properties.Caption = "Facing"
        Me.optWaist2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist2.Properties.RadioGroupIndex = 1
        Me.optWaist2.Size = New System.Drawing.Size(105, 20)
        Me.optWaist2.TabIndex = 2
        Me.optWaist2.TabStop = False
        Me.optWaist2.Tag = "2"
        '
        'optWaist1
        '
        Me.optWaist1.EditValue = True
        Me.optWaist1.Location = New System.Drawing.Point(10, 2)
        Me.optWaist1.Name = "optWaist1"
        Me.optWaist1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist1.Properties.Appearance.Options.UseFont = True
        Me.optWaist1.Properties.Caption = "Waistband"
        Me.optWaist1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist1.Properties.RadioGroupIndex = 1
        Me.optWaist1.Size = New System.Drawing.Size(105, 20)
        Me.optWaist1.TabIndex = 1
        Me.optWaist1.Tag = "1"
        '
        'grpUClosure
        '
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True
        Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUClosure.AppearanceCaption.Options.UseFont = True
        Me.grpUClosure.Controls.Add(Me.XtraScrollableControl5)
        Me.grpUClosure.Location = New System.Drawing.Point(330, 257)
        Me.grpUClosure.Name = "grpUClosure"
        Me.grpUClosure.Size = New System.Drawing.Size(131, 209)
        Me.grpUClosure.TabIndex = 42
        Me.grpUClosure.Text = "Closure"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure13)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure0)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure9)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure8)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure7)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure6)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure3)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(127, 184)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'optClosure13
        '
        Me.optClosure13.Location = New System.Drawing.Point(10, 150)
        Me.optClosure13.Name = "optClosure13"
        Me.optClosure13.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure13.Properties.Appearance.Options.UseFont = True
        Me.optClosure13.Properties.Caption = "Side Gusset"
        Me.optClosure13.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure13.Properties.RadioGroupIndex = 1
        Me.optClosure13.Size = New System.Drawing.Size(105, 20)
        Me.optClosure13.TabIndex = 49
        Me.optClosure13.TabStop = False
        Me.optClosure13.Tag = "13"
        '
        'optClosure0
        '
        Me.optClosure0.Location = New System.Drawing.Point(10, 0)
        Me.optClosure0.Name = "optClosure0"
        Me.optClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure0.Properties.Appearance.Options.UseFont = True
        Me.optClosure0.Properties.Caption = "No Closure"
        Me.optClosure0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure0.Properties.RadioGroupIndex = 1
        Me.optClosure0.Size = New System.Drawing.Size(105, 20)
        Me.optClosure0.TabIndex = 32
        Me.optClosure0.TabStop = False
        Me.optClosure0.Tag = "0"
        '
        'optClosure9
        '
        Me.optClosure9.Location = New System.Drawing.Point(10, 125)
        Me.optClosure9.Name = "optClosure9"
        Me.optClosure9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure9.Properties.Appearance.Options.UseFont = True
        Me.optClosure9.Properties.Caption = "Button Fly"
        Me.optClosure9.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure9.Properties.RadioGroupIndex = 1
        Me.optClosure9.Size = New System.Drawing.Size(105, 20)
        Me.optClosure9.TabIndex = 8
        Me.optClosure9.TabStop = False
        Me.optClosure9.Tag = "9"
        '
        'optClosure8
        '
        Me.optClosure8.Location = New System.Drawing.Point(10, 100)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure8.Properties.Appearance.Options.UseFont = True
        Me.optClosure8.Properties.Caption = "Zipper Fly"
        Me.optClosure8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure8.Properties.RadioGroupIndex = 1
        Me.optClosure8.Size = New System.Drawing.Size(105, 20)
        Me.optClosure8.TabIndex = 8
        Me.optClosure8.TabStop = False
        Me.optClosure8.Tag = "8"
        '
        'optClosure7
        '
        Me.optClosure7.Location = New System.Drawing.Point(10, 75)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure7.Properties.Appearance.Options.UseFont = True
        Me.optClosure7.Properties.Caption = "Side Zipper"
        Me.optClosure7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure7.Properties.RadioGroupIndex = 1
        Me.optClosure7.Size = New System.Drawing.Size(105, 20)
        Me.optClosure7.TabIndex = 8
        Me.optClosure7.TabStop = False
        Me.optClosure7.Tag = "7"
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(10, 50)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure6.Properties.Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Zipper"
        Me.optClosure6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(105, 20)
        Me.optClosure6.TabIndex = 7
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        '
        'optClosure3
        '
        Me.optClosure3.EditValue = True
        Me.optClosure3.Location = New System.Drawing.Point(10, 25)
        Me.optClosure3.Name = "optClosure3"
        Me.optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure3.Properties.Appearance.Options.UseFont = True
        Me.optClosure3.Properties.Caption = "Front Zipper"
        Me.optClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure3.Properties.RadioGroupIndex = 1
        Me.optClosure3.Size = New System.Drawing.Size(105, 20)
        Me.optClosure3.TabIndex = 6
        Me.optClosure3.Tag = "3"
        '
        'optClosure11
        '
        Me.optClosure11.Enabled = False
        Me.optClosure11.Location = New System.Drawing.Point(332, 572)
        Me.optClosure11.Name = "optClosure11"
        Me.optClosure11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure11.Properties.Appearance.Options.UseFont = True
        Me.optClosure11.Properties.Caption = "Side Button"
        Me.optClosure11.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure11.Properties.RadioGroupIndex = 1
        Me.optClosure11.Size = New System.Drawing.Size(105, 20)
        Me.optClosure11.TabIndex = 48
        Me.optClosure11.TabStop = False
        Me.optClosure11.Tag = "11"
        Me.optClosure11.Visible = False
        '
        'GroupControl15
        '
        Me.GroupControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl15.Appearance.Options.UseBackColor = True
        Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl15.AppearanceCaption.Options.UseFont = True
        Me.GroupControl15.Controls.Add(Me.XtraScrollableControl12)
        Me.GroupControl15.Location = New System.Drawing.Point(622, 228)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(148, 126)
        Me.GroupControl15.TabIndex = 47
        Me.GroupControl15.Text = "Bikini Style"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.optBikiniStyle3)
        Me.XtraScrollableControl12.Controls.Add(Me.optBikiniStyle2)
        Me.XtraScrollableControl12.Controls.Add(Me.optBikiniStyle1)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(144, 101)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'optBikiniStyle3
        '
        Me.optBikiniStyle3.Enabled = False
        Me.optBikiniStyle3.Location = New System.Drawing.Point(10, 62)
        Me.optBikiniStyle3.Name = "optBikiniStyle3"
        Me.optBikiniStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBikiniStyle3.Properties.Appearance.Options.UseFont = True
        Me.optBikiniStyle3.Properties.Caption = "Thigh Cut"
        Me.optBikiniStyle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBikiniStyle3.Properties.RadioGroupIndex = 1
        Me.optBikiniStyle3.Size = New System.Drawing.Size(105, 20)
        Me.optBikiniStyle3.TabIndex = 6
        Me.optBikiniStyle3.TabStop = False
        Me.optBikiniStyle3.Tag = "3"
        '
        'optBikiniStyle2
        '
        Me.optBikiniStyle2.Enabled = False
        Me.optBikiniStyle2.Location = New System.Drawing.Point(10, 35)
        Me.optBikiniStyle2.Name = "optBikiniStyle2"
        Me.optBikiniStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBikiniStyle2.Properties.Appearance.Options.UseFont = True
        Me.optBikiniStyle2.Properties.Caption = "High Hip Cut"
        Me.optBikiniStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBikiniStyle2.Properties.RadioGroupIndex = 1
        Me.optBikiniStyle2.Size = New System.Drawing.Size(105, 20)
        Me.optBikiniStyle2.TabIndex = 2
        Me.optBikiniStyle2.TabStop = False
        Me.optBikiniStyle2.Tag = "2"
        '
        'optBikiniStyle1
        '
        Me.optBikiniStyle1.EditValue = True
        Me.optBikiniStyle1.Enabled = False
        Me.optBikiniStyle1.Location = New System.Drawing.Point(10, 8)
        Me.optBikiniStyle1.Name = "optBikiniStyle1"
        Me.optBikiniStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBikiniStyle1.Properties.Appearance.Options.UseFont = True
        Me.optBikiniStyle1.Properties.Caption = "Hip Cut"
        Me.optBikiniStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBikiniStyle1.Properties.RadioGroupIndex = 1
    End Sub

End Class
