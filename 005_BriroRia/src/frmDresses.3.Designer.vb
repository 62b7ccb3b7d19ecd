Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1545, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 836)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1545, 0)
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
        Me.barDockControlRight.Location = New System.Drawing.Point(1545, 49)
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
        Me.rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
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
        Me.rtfDimensions.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDimensions.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDimensions.ReadOnly = True
        Me.rtfDimensions.Size = New System.Drawing.Size(618, 706)
        Me.rtfDimensions.TabIndex = 373
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(649, 19)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(889, 750)
        Me.tabAll.TabIndex = 20
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabDarts, Me.tabSleeve, Me.tabCollar, Me.tabPocket, Me.tabSkirt, Me.tabHemline, Me.tabSettings})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabStyle
        '
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.GroupControl31)
        Me.tabStyle.Controls.Add(Me.GroupControl29)
        Me.tabStyle.Controls.Add(Me.grpYokes)
        Me.tabStyle.Controls.Add(Me.grpBNeck)
        Me.tabStyle.Controls.Add(Me.grpSideseam)
        Me.tabStyle.Controls.Add(Me.GroupControl18)
        Me.tabStyle.Controls.Add(Me.GroupControl9)
        Me.tabStyle.Controls.Add(Me.grpUClosure)
        Me.tabStyle.Controls.Add(Me.GroupControl26)
        Me.tabStyle.Controls.Add(Me.GroupControl25)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(887, 706)
        Me.tabStyle.Text = "Style"
        '
        'GroupControl31
        '
        Me.GroupControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl31.Appearance.Options.UseFont = True
        Me.GroupControl31.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl31.AppearanceCaption.Options.UseFont = True
        Me.GroupControl31.Controls.Add(Me.lstFNeckStyles)
        Me.GroupControl31.Location = New System.Drawing.Point(145, 11)
        Me.GroupControl31.Name = "GroupControl31"
        Me.GroupControl31.Size = New System.Drawing.Size(123, 501)
        Me.GroupControl31.TabIndex = 365
        Me.GroupControl31.Text = "Front Neck"
        '
        'lstFNeckStyles
        '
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
        Me.lstFNeckStyles.Size = New System.Drawing.Size(119, 476)
        Me.lstFNeckStyles.TabIndex = 361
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
        'GroupControl29
        '
        Me.GroupControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl29.Appearance.Options.UseFont = True
        Me.GroupControl29.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl29.AppearanceCaption.Options.UseFont = True
        Me.GroupControl29.Controls.Add(Me.lstMainStyles)
        Me.GroupControl29.Location = New System.Drawing.Point(14, 11)
        Me.GroupControl29.Name = "GroupControl29"
        Me.GroupControl29.Size = New System.Drawing.Size(120, 270)
        Me.GroupControl29.TabIndex = 364
        Me.GroupControl29.Text = "Style"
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
        Me.lstMainStyles.Size = New System.Drawing.Size(116, 245)
        Me.lstMainStyles.TabIndex = 361
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl7)
        Me.grpYokes.Location = New System.Drawing.Point(620, 241)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(135, 329)
        Me.grpYokes.TabIndex = 59
        Me.grpYokes.Text = "Yoke"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeSeam5)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl7.Controls.Add(Me.LabelControl43)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl7.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl7.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle4)
        Me.XtraScrollableControl7.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(131, 304)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'optYokeSeam5
        '
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(11, 154)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(85, 20)
        Me.optYokeSeam5.TabIndex = 32
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        '
        'optYokeSeam4
        '
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(11, 129)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam4.TabIndex = 31
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        '
        'optYokeSeam2
        '
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(11, 104)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam2.TabIndex = 29
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl43.Appearance.Options.UseBackColor = True
        Me.LabelControl43.Appearance.Options.UseFont = True
        Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl43.Location = New System.Drawing.Point(11, 68)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl43.TabIndex = 26
        '
        'optYokeSeam1
        '
        Me.optYokeSeam1.EditValue = True
        Me.optYokeSeam1.Enabled = False
        Me.optYokeSeam1.Location = New System.Drawing.Point(11, 78)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam1.Properties.Caption = "Armscye"
        Me.optYokeSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam1.Properties.RadioGroupIndex = 2
        Me.optYokeSeam1.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam1.TabIndex = 29
        Me.optYokeSeam1.Tag = "1"
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl62.Appearance.Options.UseBackColor = True
        Me.LabelControl62.Appearance.Options.UseFont = True
        Me.LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl62.Location = New System.Drawing.Point(9, 184)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl62.TabIndex = 27
        '
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(10, 244)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(105, 20)
        Me.optYokeStyle3.TabIndex = 25
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(10, 219)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(105, 20)
        Me.optYokeStyle2.TabIndex = 24
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        '
        'optYokeStyle1
        '
        Me.optYokeStyle1.EditValue = True
        Me.optYokeStyle1.Enabled = False
        Me.optYokeStyle1.Location = New System.Drawing.Point(10, 194)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle1.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle1.Properties.Caption = "Straight"
        Me.optYokeStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle1.Properties.RadioGroupIndex = 1
        Me.optYokeStyle1.Size = New System.Drawing.Size(105, 20)
        Me.optYokeStyle1.TabIndex = 23
        Me.optYokeStyle1.Tag = "1"
        '
        'chkBYoke
        '
        Me.chkBYoke.Enabled = False
        Me.chkBYoke.Location = New System.Drawing.Point(10, 37)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(105, 20)
        Me.chkBYoke.TabIndex = 19
        '
        'optYokeStyle4
        '
        Me.optYokeStyle4.Enabled = False
        Me.optYokeStyle4.Location = New System.Drawing.Point(9, 269)
        Me.optYokeStyle4.Name = "optYokeStyle4"
        Me.optYokeStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle4.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle4.Properties.Caption = "Tie Front"
        Me.optYokeStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle4.Properties.RadioGroupIndex = 1
        Me.optYokeStyle4.Size = New System.Drawing.Size(91, 20)
        Me.optYokeStyle4.TabIndex = 7
        Me.optYokeStyle4.TabStop = False
        Me.optYokeStyle4.Tag = "4"
        '
        'chkFYoke
        '
        Me.chkFYoke.Enabled = False
        Me.chkFYoke.Location = New System.Drawing.Point(10, 10)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFYoke.Properties.Appearance.Options.UseFont = True
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(105, 20)
        Me.chkFYoke.TabIndex = 8
        '
        'grpBNeck
        '
        Me.grpBNeck.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBNeck.Appearance.Options.UseBackColor = True
        Me.grpBNeck.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNeck.AppearanceCaption.Options.UseFont = True
        Me.grpBNeck.Controls.Add(Me.scrollBNeck)
        Me.grpBNeck.Location = New System.Drawing.Point(283, 11)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(148, 230)
        Me.grpBNeck.TabIndex = 56
        Me.grpBNeck.Text = "Back Neck"
        '
        'scrollBNeck
        '
        Me.scrollBNeck.Appearance.BackColor = System.Drawing.Color.White
        Me.scrollBNeck.Appearance.Options.UseBackColor = True
        Me.scrollBNeck.Controls.Add(Me.optBNeck14)
        Me.scrollBNeck.Controls.Add(Me.optBNeck7)
        Me.scrollBNeck.Controls.Add(Me.optBNeck6)
        Me.scrollBNeck.Controls.Add(Me.optBNeck5)
        Me.scrollBNeck.Controls.Add(Me.optBNeck3)
        Me.scrollBNeck.Controls.Add(Me.optBNeck2)
        Me.scrollBNeck.Controls.Add(Me.optBNeck1)
        Me.scrollBNeck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollBNeck.Location = New System.Drawing.Point(2, 23)
        Me.scrollBNeck.LookAndFeel.UseDefaultLookAndFeel = False
        Me.scrollBNeck.Name = "scrollBNeck"
        Me.scrollBNeck.Size = New System.Drawing.Size(144, 205)
        Me.scrollBNeck.TabIndex = 0
        Me.scrollBNeck.Tag = "3"
        '
        'optBNeck14
        '
        Me.optBNeck14.Location = New System.Drawing.Point(9, 138)
        Me.optBNeck14.Name = "optBNeck14"
        Me.optBNeck14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck14.Properties.Appearance.Options.UseFont = True
        Me.optBNeck14.Properties.Caption = "Keyhole"
        Me.optBNeck14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck14.Properties.RadioGroupIndex = 1
        Me.optBNeck14.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck14.TabIndex = 9
        Me.optBNeck14.TabStop = False
        Me.optBNeck14.Tag = "14"
        '
        'optBNeck7
        '
        Me.optBNeck7.Location = New System.Drawing.Point(9, 163)
        Me.optBNeck7.Name = "optBNeck7"
        Me.optBNeck7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck7.Properties.Appearance.Options.UseFont = True
        Me.optBNeck7.Properties.Caption = "Diamond"
        Me.optBNeck7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck7.Properties.RadioGroupIndex = 1
        Me.optBNeck7.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck7.TabIndex = 8
        Me.optBNeck7.TabStop = False
        Me.optBNeck7.Tag = "7"
        '
        'optBNeck6
        '
        Me.optBNeck6.Location = New System.Drawing.Point(9, 113)
        Me.optBNeck6.Name = "optBNeck6"
        Me.optBNeck6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck6.Properties.Appearance.Options.UseFont = True
        Me.optBNeck6.Properties.Caption = "Square"
        Me.optBNeck6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck6.Properties.RadioGroupIndex = 1
        Me.optBNeck6.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck6.TabIndex = 7
        Me.optBNeck6.TabStop = False
        Me.optBNeck6.Tag = "6"
        '
        'optBNeck5
        '
        Me.optBNeck5.Location = New System.Drawing.Point(9, 88)
        Me.optBNeck5.Name = "optBNeck5"
        Me.optBNeck5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck5.Properties.Appearance.Options.UseFont = True
        Me.optBNeck5.Properties.Caption = "Curved Vee"
        Me.optBNeck5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck5.Properties.RadioGroupIndex = 1
        Me.optBNeck5.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck5.TabIndex = 6
        Me.optBNeck5.TabStop = False
        Me.optBNeck5.Tag = "5"
        '
        'optBNeck3
        '
        Me.optBNeck3.Location = New System.Drawing.Point(9, 63)
        Me.optBNeck3.Name = "optBNeck3"
        Me.optBNeck3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck3.Properties.Appearance.Options.UseFont = True
        Me.optBNeck3.Properties.Caption = "Straight Vee"
        Me.optBNeck3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck3.Properties.RadioGroupIndex = 1
        Me.optBNeck3.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck3.TabIndex = 2
        Me.optBNeck3.TabStop = False
        Me.optBNeck3.Tag = "3"
        '
        'optBNeck2
        '
        Me.optBNeck2.Location = New System.Drawing.Point(9, 38)
        Me.optBNeck2.Name = "optBNeck2"
        Me.optBNeck2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck2.Properties.Appearance.Options.UseFont = True
        Me.optBNeck2.Properties.Caption = "Scoop"
        Me.optBNeck2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck2.Properties.RadioGroupIndex = 1
        Me.optBNeck2.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck2.TabIndex = 1
        Me.optBNeck2.TabStop = False
        Me.optBNeck2.Tag = "2"
        '
        'optBNeck1
        '
        Me.optBNeck1.EditValue = True
        Me.optBNeck1.Location = New System.Drawing.Point(9, 13)
        Me.optBNeck1.Name = "optBNeck1"
        Me.optBNeck1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck1.Properties.Appearance.Options.UseFont = True
        Me.optBNeck1.Properties.Caption = "Jewel"
        Me.optBNeck1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck1.Properties.RadioGroupIndex = 1
        Me.optBNeck1.Size = New System.Drawing.Size(105, 20)
        Me.optBNeck1.TabIndex = 0
        Me.optBNeck1.Tag = "1"
        '
        'grpSideseam
        '
        Me.grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSideseam.Appearance.Options.UseBackColor = True
        Me.grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSideseam.AppearanceCaption.Options.UseFont = True
        Me.grpSideseam.Controls.Add(Me.XtraScrollableControl44)
        Me.grpSideseam.Location = New System.Drawing.Point(285, 426)
        Me.grpSideseam.Name = "grpSideseam"
        Me.grpSideseam.Size = New System.Drawing.Size(146, 91)
        Me.grpSideseam.TabIndex = 54
        Me.grpSideseam.Text = "Waist Fit"
        '
        'XtraScrollableControl44
        '
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.optWaistFit3)
        Me.XtraScrollableControl44.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(142, 66)
        Me.XtraScrollableControl44.TabIndex = 0
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Location = New System.Drawing.Point(10, 34)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(77, 20)
        Me.optWaistFit3.TabIndex = 1
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Location = New System.Drawing.Point(10, 8)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(77, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.Tag = "1"
        '
        'GroupControl18
        '
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.XtraScrollableControl33)
        Me.GroupControl18.Location = New System.Drawing.Point(446, 261)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(159, 164)
        Me.GroupControl18.TabIndex = 53
        Me.GroupControl18.Text = "Back Closure"
        '
        'XtraScrollableControl33
        '
        Me.XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl33.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl33.Controls.Add(Me.optBClosure0)
        Me.XtraScrollableControl33.Controls.Add(Me.optBClosure4)
        Me.XtraScrollableControl33.Controls.Add(Me.optBClosure3)
        Me.XtraScrollableControl33.Controls.Add(Me.optBClosure2)
        Me.XtraScrollableControl33.Controls.Add(Me.optBClosure1)
        Me.XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl33.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl33.Name = "XtraScrollableControl33"
        Me.XtraScrollableControl33.Size = New System.Drawing.Size(155, 139)
        Me.XtraScrollableControl33.TabIndex = 0
        '
        'optBClosure0
        '
        Me.optBClosure0.EditValue = True
        Me.optBClosure0.Location = New System.Drawing.Point(10, 7)
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure0.Properties.Appearance.Options.UseFont = True
        Me.optBClosure0.Properties.Caption = "No Closure"
        Me.optBClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure0.Properties.RadioGroupIndex = 1
        Me.optBClosure0.Size = New System.Drawing.Size(130, 20)
        Me.optBClosure0.TabIndex = 1
        Me.optBClosure0.Tag = "0"
        '
        'optBClosure4
        '
        Me.optBClosure4.Location = New System.Drawing.Point(10, 107)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure4.Properties.Appearance.Options.UseFont = True
        Me.optBClosure4.Properties.Caption = "Back Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure4.Properties.RadioGroupIndex = 1
        Me.optBClosure4.Size = New System.Drawing.Size(128, 20)
        Me.optBClosure4.TabIndex = 0
        Me.optBClosure4.TabStop = False
        Me.optBClosure4.Tag = "4"
        '
        'optBClosure3
        '
        Me.optBClosure3.Location = New System.Drawing.Point(10, 82)
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure3.Properties.Appearance.Options.UseFont = True
        Me.optBClosure3.Properties.Caption = "Back Placket"
        Me.optBClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure3.Properties.RadioGroupIndex = 1
        Me.optBClosure3.Size = New System.Drawing.Size(128, 20)
        Me.optBClosure3.TabIndex = 0
        Me.optBClosure3.TabStop = False
        Me.optBClosure3.Tag = "3"
        '
        'optBClosure2
        '
        Me.optBClosure2.Location = New System.Drawing.Point(10, 57)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(128, 20)
        Me.optBClosure2.TabIndex = 0
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        '
        'optBClosure1
        '
        Me.optBClosure1.Location = New System.Drawing.Point(10, 32)
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure1.Properties.Appearance.Options.UseFont = True
        Me.optBClosure1.Properties.Caption = "Back Zipper"
        Me.optBClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure1.Properties.RadioGroupIndex = 1
        Me.optBClosure1.Size = New System.Drawing.Size(128, 20)
        Me.optBClosure1.TabIndex = 0
        Me.optBClosure1.TabStop = False
        Me.optBClosure1.Tag = "1"
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl55)
        Me.GroupControl9.Location = New System.Drawing.Point(285, 261)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(146, 145)
        Me.GroupControl9.TabIndex = 11
        Me.GroupControl9.Text = "Bodice Length"
        '
        'XtraScrollableControl55
        '
        Me.XtraScrollableControl55.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl55.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl55.Controls.Add(Me.optBodLength0)
        Me.XtraScrollableControl55.Controls.Add(Me.optBodLength3)
        Me.XtraScrollableControl55.Controls.Add(Me.optBodLength4)
        Me.XtraScrollableControl55.Controls.Add(Me.optBodLength1)
        Me.XtraScrollableControl55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl55.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl55.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl55.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl55.Name = "XtraScrollableControl55"
        Me.XtraScrollableControl55.Size = New System.Drawing.Size(142, 120)
        Me.XtraScrollableControl55.TabIndex = 0
        '
        'optBodLength0
        '
        Me.optBodLength0.Location = New System.Drawing.Point(10, 85)
        Me.optBodLength0.Name = "optBodLength0"
        Me.optBodLength0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength0.Properties.Appearance.Options.UseFont = True
        Me.optBodLength0.Properties.Caption = "Dress Length"
        Me.optBodLength0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength0.Properties.RadioGroupIndex = 1
        Me.optBodLength0.Size = New System.Drawing.Size(121, 20)
        Me.optBodLength0.TabIndex = 4
        Me.optBodLength0.TabStop = False
        Me.optBodLength0.Tag = "0"
        '
        'optBodLength3
        '
        Me.optBodLength3.Location = New System.Drawing.Point(10, 35)
        Me.optBodLength3.Name = "optBodLength3"
        Me.optBodLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength3.Properties.Appearance.Options.UseFont = True
        Me.optBodLength3.Properties.Caption = "Empire Length"
        Me.optBodLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength3.Properties.RadioGroupIndex = 1
        Me.optBodLength3.Size = New System.Drawing.Size(121, 20)
        Me.optBodLength3.TabIndex = 3
        Me.optBodLength3.TabStop = False
        Me.optBodLength3.Tag = "3"
        '
        'optBodLength4
        '
        Me.optBodLength4.Location = New System.Drawing.Point(10, 60)
        Me.optBodLength4.Name = "optBodLength4"
        Me.optBodLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength4.Properties.Appearance.Options.UseFont = True
        Me.optBodLength4.Properties.Caption = "Drop Length"
        Me.optBodLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength4.Properties.RadioGroupIndex = 1
        Me.optBodLength4.Size = New System.Drawing.Size(121, 20)
        Me.optBodLength4.TabIndex = 3
        Me.optBodLength4.TabStop = False
        Me.optBodLength4.Tag = "4"
        '
        'optBodLength1
        '
        Me.optBodLength1.EditValue = True
        Me.optBodLength1.Location = New System.Drawing.Point(10, 10)
        Me.optBodLength1.Name = "optBodLength1"
        Me.optBodLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength1.Properties.Appearance.Options.UseFont = True
        Me.optBodLength1.Properties.Caption = "Waist Length"
        Me.optBodLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodLength1.Properties.RadioGroupIndex = 1
        Me.optBodLength1.Size = New System.Drawing.Size(121, 20)
        Me.optBodLength1.TabIndex = 1
        Me.optBodLength1.Tag = "1"
        '
        'grpUClosure
        '
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True

    End Sub

End Class
