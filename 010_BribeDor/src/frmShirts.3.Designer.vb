Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  

    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
        Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.tbHelp.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        Me.tbCalc.Caption = "Calc:"
        Me.tbCalc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        Me.tbCalc.Id = 15
        Me.tbCalc.ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCalc.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCalc.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Disabled.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbCalc.Name = "tbCalc"
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1539, 49)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 836)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1539, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 787)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1539, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 787)
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(83, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        Me.tabDefaults.Controls.Add(Me.rtfDefaults)
        Me.tabDefaults.ImageOptions.Image = CType(resources.GetObject("tabDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDefaults.Name = "tabDefaults"
        Me.tabDefaults.Size = New System.Drawing.Size(618, 706)
        Me.tabDefaults.Text = "Defaults"
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Location = New System.Drawing.Point(0, 0)
        Me.rtfDefaults.MenuManager = Me.barTools
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.ReadOnly = True
        Me.rtfDefaults.Size = New System.Drawing.Size(618, 706)
        Me.rtfDefaults.TabIndex = 374
        Me.tabDimensions.Controls.Add(Me.rtfDimensions)
        Me.tabDimensions.ImageOptions.Image = CType(resources.GetObject("tabDimensions.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDimensions.Name = "tabDimensions"
        Me.tabDimensions.Size = New System.Drawing.Size(618, 706)
        Me.tabDimensions.Text = "Dimensions"
        Me.rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDimensions.Location = New System.Drawing.Point(0, 0)
        Me.rtfDimensions.MenuManager = Me.barTools
        Me.rtfDimensions.Name = "rtfDimensions"
        Me.rtfDimensions.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDimensions.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.ReadOnly = True
        Me.rtfDimensions.Size = New System.Drawing.Size(618, 706)
        Me.rtfDimensions.TabIndex = 373
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(646, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(884, 750)
        Me.tabAll.TabIndex = 16
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabDarts, Me.tabSleeve, Me.tabCollar, Me.tabPocket, Me.tabSettings})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition3
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.GroupControl6)
        Me.tabStyle.Controls.Add(Me.GroupControl22)
        Me.tabStyle.Controls.Add(Me.optClosure14)
        Me.tabStyle.Controls.Add(Me.GroupControl8)
        Me.tabStyle.Controls.Add(Me.optHem5)
        Me.tabStyle.Controls.Add(Me.grpBNeck)
        Me.tabStyle.Controls.Add(Me.grpUClosure)
        Me.tabStyle.Controls.Add(Me.GroupControl18)
        Me.tabStyle.Controls.Add(Me.GroupControl7)
        Me.tabStyle.Controls.Add(Me.GroupControl39)
        Me.tabStyle.Controls.Add(Me.grpHemSweep)
        Me.tabStyle.Controls.Add(Me.GroupControl41)
        Me.tabStyle.Controls.Add(Me.grpPleats)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(882, 706)
        Me.tabStyle.Text = "Style"
        Me.GroupControl6.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl6.Appearance.Options.UseFont = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.lstFNeckStyles)
        Me.GroupControl6.Location = New System.Drawing.Point(183, 13)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(178, 431)
        Me.GroupControl6.TabIndex = 365
        Me.GroupControl6.Text = "Front Neck"
        Me.lstFNeckStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstFNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFNeckStyles.Appearance.Options.UseBackColor = True
        Me.lstFNeckStyles.Appearance.Options.UseFont = True
        Me.lstFNeckStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstFNeckStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstFNeckStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstFNeckStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstFNeckStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstFNeckStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstFNeckStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstFNeckStyles.AppearanceSelected.Options.UseFont = True
        Me.lstFNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFNeckStyles.ImageList = Me.imgStyles
        Me.lstFNeckStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstFNeckStyles.Name = "lstFNeckStyles"
        Me.lstFNeckStyles.Size = New System.Drawing.Size(174, 406)
        Me.lstFNeckStyles.TabIndex = 361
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
        Me.GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstMainStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(10, 13)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(167, 431)
        Me.GroupControl22.TabIndex = 364
        Me.GroupControl22.Text = "Style"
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
        Me.lstMainStyles.Size = New System.Drawing.Size(163, 406)
        Me.lstMainStyles.TabIndex = 361
        Me.optClosure14.Enabled = False
        Me.optClosure14.Location = New System.Drawing.Point(388, 620)
        Me.optClosure14.Name = "optClosure14"
        Me.optClosure14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure14.Properties.Appearance.Options.UseFont = True
        Me.optClosure14.Properties.Caption = "Front Opening"
        Me.optClosure14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure14.Properties.RadioGroupIndex = 1
        Me.optClosure14.Size = New System.Drawing.Size(120, 20)
        Me.optClosure14.TabIndex = 62
        Me.optClosure14.TabStop = False
        Me.optClosure14.Tag = "14"
        Me.optClosure14.Visible = False
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl8.Location = New System.Drawing.Point(555, 224)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(155, 177)
        Me.GroupControl8.TabIndex = 61
        Me.GroupControl8.Text = "Back Closure"
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure4)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure0)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure2)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure3)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(151, 152)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.optBClosure4.Location = New System.Drawing.Point(10, 111)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure4.Properties.Appearance.Options.UseFont = True
        Me.optBClosure4.Properties.Caption = "Back Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBClosure4.Properties.RadioGroupIndex = 1
        Me.optBClosure4.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure4.TabIndex = 63
        Me.optBClosure4.TabStop = False
        Me.optBClosure4.Tag = "4"
        Me.optBClosure0.EditValue = True
        Me.optBClosure0.Location = New System.Drawing.Point(10, 11)
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure0.Properties.Appearance.Options.UseFont = True
        Me.optBClosure0.Properties.Caption = "No Closure"
        Me.optBClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBClosure0.Properties.RadioGroupIndex = 1
        Me.optBClosure0.Size = New System.Drawing.Size(116, 20)
        Me.optBClosure0.TabIndex = 1
        Me.optBClosure0.Tag = "0"
        Me.optBClosure2.Location = New System.Drawing.Point(10, 61)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure2.TabIndex = 0
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        Me.optBClosure3.Location = New System.Drawing.Point(10, 86)
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure3.Properties.Appearance.Options.UseFont = True
        Me.optBClosure3.Properties.Caption = "Back Placket"
        Me.optBClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBClosure3.Properties.RadioGroupIndex = 1
        Me.optBClosure3.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure3.TabIndex = 62
        Me.optBClosure3.TabStop = False
        Me.optBClosure3.Tag = "3"
        Me.optBClosure1.Location = New System.Drawing.Point(10, 36)
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure1.Properties.Appearance.Options.UseFont = True
        Me.optBClosure1.Properties.Caption = "Back Zipper"
        Me.optBClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBClosure1.Properties.RadioGroupIndex = 1
        Me.optBClosure1.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure1.TabIndex = 0
        Me.optBClosure1.TabStop = False
        Me.optBClosure1.Tag = "1"
        Me.optHem5.Location = New System.Drawing.Point(388, 591)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Casing"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(105, 20)
        Me.optHem5.TabIndex = 2
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        Me.optHem5.Visible = False
        Me.grpBNeck.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBNeck.Appearance.Options.UseBackColor = True
        Me.grpBNeck.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNeck.AppearanceCaption.Options.UseFont = True
        Me.grpBNeck.Controls.Add(Me.XtraScrollableControl4)
        Me.grpBNeck.Location = New System.Drawing.Point(376, 13)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(161, 172)
        Me.grpBNeck.TabIndex = 60
        Me.grpBNeck.Text = "Back Neck"
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optBNeck5)
        Me.XtraScrollableControl4.Controls.Add(Me.optBNeck4)
        Me.XtraScrollableControl4.Controls.Add(Me.optBNeck3)
        Me.XtraScrollableControl4.Controls.Add(Me.optBNeck2)
        Me.XtraScrollableControl4.Controls.Add(Me.optBNeck1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(157, 147)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.optBNeck5.Location = New System.Drawing.Point(9, 110)
        Me.optBNeck5.Name = "optBNeck5"
        Me.optBNeck5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck5.Properties.Appearance.Options.UseFont = True
        Me.optBNeck5.Properties.Caption = "Square"
        Me.optBNeck5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBNeck5.Properties.RadioGroupIndex = 1
        Me.optBNeck5.Size = New System.Drawing.Size(120, 20)
        Me.optBNeck5.TabIndex = 7
        Me.optBNeck5.TabStop = False
        Me.optBNeck5.Tag = "5"
        Me.optBNeck4.Location = New System.Drawing.Point(9, 85)
        Me.optBNeck4.Name = "optBNeck4"
        Me.optBNeck4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck4.Properties.Appearance.Options.UseFont = True
        Me.optBNeck4.Properties.Caption = "Curved Vee"
        Me.optBNeck4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBNeck4.Properties.RadioGroupIndex = 1
        Me.optBNeck4.Size = New System.Drawing.Size(120, 20)
        Me.optBNeck4.TabIndex = 6
        Me.optBNeck4.TabStop = False
        Me.optBNeck4.Tag = "4"
        Me.optBNeck3.Location = New System.Drawing.Point(9, 60)
        Me.optBNeck3.Name = "optBNeck3"
        Me.optBNeck3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck3.Properties.Appearance.Options.UseFont = True
        Me.optBNeck3.Properties.Caption = "Straight Vee"
        Me.optBNeck3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBNeck3.Properties.RadioGroupIndex = 1
        Me.optBNeck3.Size = New System.Drawing.Size(120, 20)
        Me.optBNeck3.TabIndex = 2
        Me.optBNeck3.TabStop = False
        Me.optBNeck3.Tag = "3"
        Me.optBNeck2.Location = New System.Drawing.Point(9, 35)
        Me.optBNeck2.Name = "optBNeck2"
        Me.optBNeck2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck2.Properties.Appearance.Options.UseFont = True
        Me.optBNeck2.Properties.Caption = "Scoop"
        Me.optBNeck2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBNeck2.Properties.RadioGroupIndex = 1
        Me.optBNeck2.Size = New System.Drawing.Size(120, 20)
        Me.optBNeck2.TabIndex = 1
        Me.optBNeck2.TabStop = False
        Me.optBNeck2.Tag = "2"
        Me.optBNeck1.EditValue = True
        Me.optBNeck1.Location = New System.Drawing.Point(9, 10)
        Me.optBNeck1.Name = "optBNeck1"
        Me.optBNeck1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck1.Properties.Appearance.Options.UseFont = True
        Me.optBNeck1.Properties.Caption = "Jewel"
        Me.optBNeck1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optBNeck1.Properties.RadioGroupIndex = 1
        Me.optBNeck1.Size = New System.Drawing.Size(120, 20)
        Me.optBNeck1.TabIndex = 0
        Me.optBNeck1.Tag = "1"
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True
        Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUClosure.AppearanceCaption.Options.UseFont = True
        Me.grpUClosure.Controls.Add(Me.XtraScrollableControl6)
        Me.grpUClosure.Location = New System.Drawing.Point(555, 13)
        Me.grpUClosure.Name = "grpUClosure"
        Me.grpUClosure.Size = New System.Drawing.Size(155, 200)
        Me.grpUClosure.TabIndex = 59
        Me.grpUClosure.Text = "Front Closure"
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure4)
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure0)
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure1)
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure5)
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure2)
        Me.XtraScrollableControl6.Controls.Add(Me.optClosure3)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(151, 175)
        Me.XtraScrollableControl6.TabIndex = 0
        Me.optClosure4.Location = New System.Drawing.Point(10, 61)
        Me.optClosure4.Name = "optClosure4"
        Me.optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure4.Properties.Appearance.Options.UseFont = True
        Me.optClosure4.Properties.Caption = "Button Placket"
        Me.optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure4.Properties.RadioGroupIndex = 1
        Me.optClosure4.Size = New System.Drawing.Size(134, 20)
        Me.optClosure4.TabIndex = 0
        Me.optClosure4.TabStop = False
        Me.optClosure4.Tag = "4"
        Me.optClosure0.Enabled = False
        Me.optClosure0.Location = New System.Drawing.Point(10, 136)
        Me.optClosure0.Name = "optClosure0"
        Me.optClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure0.Properties.Appearance.Options.UseFont = True
        Me.optClosure0.Properties.Caption = "No Closure"
        Me.optClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure0.Properties.RadioGroupIndex = 1
        Me.optClosure0.Size = New System.Drawing.Size(134, 20)
        Me.optClosure0.TabIndex = 0
        Me.optClosure0.TabStop = False
        Me.optClosure0.Tag = "0"
        Me.optClosure1.EditValue = True
        Me.optClosure1.Location = New System.Drawing.Point(10, 11)
        Me.optClosure1.Name = "optClosure1"
        Me.optClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure1.Properties.Appearance.Options.UseFont = True
        Me.optClosure1.Properties.Caption = "Single Breasted"
        Me.optClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure1.Properties.RadioGroupIndex = 1
        Me.optClosure1.Size = New System.Drawing.Size(134, 20)
        Me.optClosure1.TabIndex = 1
        Me.optClosure1.Tag = "1"
        Me.optClosure5.Location = New System.Drawing.Point(10, 86)
        Me.optClosure5.Name = "optClosure5"
        Me.optClosure5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure5.Properties.Appearance.Options.UseFont = True
        Me.optClosure5.Properties.Caption = "Hidden Placket"
        Me.optClosure5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure5.Properties.RadioGroupIndex = 1
        Me.optClosure5.Size = New System.Drawing.Size(134, 20)
        Me.optClosure5.TabIndex = 4
        Me.optClosure5.TabStop = False
        Me.optClosure5.Tag = "5"
        Me.optClosure2.Location = New System.Drawing.Point(10, 36)
        Me.optClosure2.Name = "optClosure2"
        Me.optClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure2.Properties.Appearance.Options.UseFont = True
        Me.optClosure2.Properties.Caption = "Double Breasted"
        Me.optClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure2.Properties.RadioGroupIndex = 1
        Me.optClosure2.Size = New System.Drawing.Size(134, 20)
        Me.optClosure2.TabIndex = 2
        Me.optClosure2.TabStop = False
        Me.optClosure2.Tag = "2"
        Me.optClosure3.Location = New System.Drawing.Point(10, 111)
        Me.optClosure3.Name = "optClosure3"
        Me.optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure3.Properties.Appearance.Options.UseFont = True
        Me.optClosure3.Properties.Caption = "Front Zipper"
        Me.optClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optClosure3.Properties.RadioGroupIndex = 1
        Me.optClosure3.Size = New System.Drawing.Size(134, 20)
        Me.optClosure3.TabIndex = 6
        Me.optClosure3.TabStop = False
        Me.optClosure3.Tag = "3"
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.XtraScrollableControl64)
        Me.GroupControl18.Location = New System.Drawing.Point(376, 192)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(161, 126)
        Me.GroupControl18.TabIndex = 57
        Me.GroupControl18.Text = "Waist Fit"
        Me.XtraScrollableControl64.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl64.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl64.Controls.Add(Me.optWaistFit3)
        Me.XtraScrollableControl64.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl64.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl64.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl64.Name = "XtraScrollableControl64"
        Me.XtraScrollableControl64.Size = New System.Drawing.Size(157, 101)
        Me.XtraScrollableControl64.TabIndex = 0
        Me.optWaistFit3.EditValue = True
        Me.optWaistFit3.Location = New System.Drawing.Point(10, 11)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(99, 20)
        Me.optWaistFit3.TabIndex = 1
        Me.optWaistFit3.Tag = "3"
        Me.optWaistFit2.Location = New System.Drawing.Point(10, 40)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Semi Fitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(99, 20)
        Me.optWaistFit2.TabIndex = 1
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        Me.optWaistFit1.Location = New System.Drawing.Point(10, 68)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(99, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.TabStop = False
        Me.optWaistFit1.Tag = "1"
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl22)
        Me.GroupControl7.Location = New System.Drawing.Point(729, 148)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(134, 365)
        Me.GroupControl7.TabIndex = 56
        Me.GroupControl7.Text = "Yoke"
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeSeam5)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl22.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl22.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl22.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl22.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeStyle4)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeSeam3)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl22.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(130, 340)
        Me.XtraScrollableControl22.TabIndex = 0
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(15, 178)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(92, 20)
        Me.optYokeSeam5.TabIndex = 24
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(15, 153)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.[Default]
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(92, 20)
        Me.optYokeSeam4.TabIndex = 23
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        Me.chkBYoke.Location = New System.Drawing.Point(16, 39)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(91, 20)
        Me.chkBYoke.TabIndex = 19
        Me.LabelControl54.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseBackColor = True
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl54.Location = New System.Drawing.Point(15, 68)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(90, 2)
        Me.LabelControl54.TabIndex = 18
        Me.LabelControl62.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl62.Appearance.Options.UseBackColor = True
        Me.LabelControl62.Appearance.Options.UseFont = True

    End Sub


End Class
