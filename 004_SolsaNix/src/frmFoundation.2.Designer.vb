Partial Class frmFoundation
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoundation))
        Dim SlideFadeTransition2 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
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
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(649, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(825, 750)
        Me.tabAll.TabIndex = 16
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSettings})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition2
        '
        'tabStyle
        '
        Me.tabStyle.Appearance.PageClient.BackColor = System.Drawing.Color.MistyRose
        Me.tabStyle.Appearance.PageClient.Options.UseBackColor = True
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.GroupControl25)
        Me.tabStyle.Controls.Add(Me.optLeotardLegStyle6)
        Me.tabStyle.Controls.Add(Me.optLeotardLegStyle5)
        Me.tabStyle.Controls.Add(Me.GroupControl16)
        Me.tabStyle.Controls.Add(Me.optBraBack20)
        Me.tabStyle.Controls.Add(Me.GroupControl1)
        Me.tabStyle.Controls.Add(Me.GroupControl12)
        Me.tabStyle.Controls.Add(Me.GroupControl10)
        Me.tabStyle.Controls.Add(Me.GroupControl9)
        Me.tabStyle.Controls.Add(Me.GroupControl6)
        Me.tabStyle.Controls.Add(Me.grpBNeck)
        Me.tabStyle.Controls.Add(Me.GroupControl8)
        Me.tabStyle.Controls.Add(Me.grpUClosure)
        Me.tabStyle.Controls.Add(Me.grpPleats)
        Me.tabStyle.Controls.Add(Me.grpSideseam)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(823, 706)
        Me.tabStyle.Text = "Style"
        '
        'GroupControl25
        '
        Me.GroupControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl25.Appearance.Options.UseFont = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.lstMainStyles)
        Me.GroupControl25.Location = New System.Drawing.Point(15, 13)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(164, 418)
        Me.GroupControl25.TabIndex = 364
        Me.GroupControl25.Text = "Style"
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
        Me.lstMainStyles.Size = New System.Drawing.Size(160, 393)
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
        'optLeotardLegStyle6
        '
        Me.optLeotardLegStyle6.Location = New System.Drawing.Point(565, 585)
        Me.optLeotardLegStyle6.Name = "optLeotardLegStyle6"
        Me.optLeotardLegStyle6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle6.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle6.Properties.Caption = "Little Boy"
        Me.optLeotardLegStyle6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle6.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle6.Size = New System.Drawing.Size(115, 20)
        Me.optLeotardLegStyle6.TabIndex = 134
        Me.optLeotardLegStyle6.TabStop = False
        Me.optLeotardLegStyle6.Tag = "5"
        Me.optLeotardLegStyle6.Visible = False
        '
        'optLeotardLegStyle5
        '
        Me.optLeotardLegStyle5.Location = New System.Drawing.Point(565, 560)
        Me.optLeotardLegStyle5.Name = "optLeotardLegStyle5"
        Me.optLeotardLegStyle5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle5.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle5.Properties.Caption = "Little Boy"
        Me.optLeotardLegStyle5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle5.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle5.Size = New System.Drawing.Size(115, 20)
        Me.optLeotardLegStyle5.TabIndex = 133
        Me.optLeotardLegStyle5.TabStop = False
        Me.optLeotardLegStyle5.Tag = "5"
        Me.optLeotardLegStyle5.Visible = False
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl15)
        Me.GroupControl16.Location = New System.Drawing.Point(536, 135)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(152, 188)
        Me.GroupControl16.TabIndex = 3
        Me.GroupControl16.Text = "Leg Style"
        '
        'XtraScrollableControl15
        '
        Me.XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl15.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl15.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl15.Controls.Add(Me.optLeotardLegStyle2)
        Me.XtraScrollableControl15.Controls.Add(Me.chkCrotchPanel)
        Me.XtraScrollableControl15.Controls.Add(Me.optLeotardLegStyle4)
        Me.XtraScrollableControl15.Controls.Add(Me.optLeotardLegStyle3)
        Me.XtraScrollableControl15.Controls.Add(Me.optLeotardLegStyle1)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(148, 163)
        Me.XtraScrollableControl15.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(13, 114)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(99, 2)
        Me.LabelControl3.TabIndex = 137
        '
        'optLeotardLegStyle2
        '
        Me.optLeotardLegStyle2.Enabled = False
        Me.optLeotardLegStyle2.Location = New System.Drawing.Point(10, 35)
        Me.optLeotardLegStyle2.Name = "optLeotardLegStyle2"
        Me.optLeotardLegStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle2.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle2.Properties.Caption = "High Hip Cut"
        Me.optLeotardLegStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle2.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle2.Size = New System.Drawing.Size(126, 20)
        Me.optLeotardLegStyle2.TabIndex = 2
        Me.optLeotardLegStyle2.TabStop = False
        Me.optLeotardLegStyle2.Tag = "2"
        '
        'chkCrotchPanel
        '
        Me.chkCrotchPanel.EditValue = True
        Me.chkCrotchPanel.Enabled = False
        Me.chkCrotchPanel.Location = New System.Drawing.Point(12, 127)
        Me.chkCrotchPanel.Name = "chkCrotchPanel"
        Me.chkCrotchPanel.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCrotchPanel.Properties.Appearance.Options.UseFont = True
        Me.chkCrotchPanel.Properties.Caption = "Crotch Panel"
        Me.chkCrotchPanel.Size = New System.Drawing.Size(135, 20)
        Me.chkCrotchPanel.TabIndex = 0
        '
        'optLeotardLegStyle4
        '
        Me.optLeotardLegStyle4.Enabled = False
        Me.optLeotardLegStyle4.Location = New System.Drawing.Point(10, 85)
        Me.optLeotardLegStyle4.Name = "optLeotardLegStyle4"
        Me.optLeotardLegStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle4.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle4.Properties.Caption = "Thigh Cut"
        Me.optLeotardLegStyle4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle4.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle4.Size = New System.Drawing.Size(105, 20)
        Me.optLeotardLegStyle4.TabIndex = 1
        Me.optLeotardLegStyle4.TabStop = False
        Me.optLeotardLegStyle4.Tag = "4"
        '
        'optLeotardLegStyle3
        '
        Me.optLeotardLegStyle3.Enabled = False
        Me.optLeotardLegStyle3.Location = New System.Drawing.Point(10, 60)
        Me.optLeotardLegStyle3.Name = "optLeotardLegStyle3"
        Me.optLeotardLegStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle3.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle3.Properties.Caption = "High Cut"
        Me.optLeotardLegStyle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle3.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle3.Size = New System.Drawing.Size(105, 20)
        Me.optLeotardLegStyle3.TabIndex = 1
        Me.optLeotardLegStyle3.TabStop = False
        Me.optLeotardLegStyle3.Tag = "3"
        '
        'optLeotardLegStyle1
        '
        Me.optLeotardLegStyle1.EditValue = True
        Me.optLeotardLegStyle1.Enabled = False
        Me.optLeotardLegStyle1.Location = New System.Drawing.Point(10, 10)
        Me.optLeotardLegStyle1.Name = "optLeotardLegStyle1"
        Me.optLeotardLegStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLeotardLegStyle1.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegStyle1.Properties.Caption = "Hip Cut"
        Me.optLeotardLegStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLeotardLegStyle1.Properties.RadioGroupIndex = 1
        Me.optLeotardLegStyle1.Size = New System.Drawing.Size(105, 20)
        Me.optLeotardLegStyle1.TabIndex = 1
        Me.optLeotardLegStyle1.Tag = "1"
        '
        'optBraBack20
        '
        Me.optBraBack20.Location = New System.Drawing.Point(570, 524)
        Me.optBraBack20.Name = "optBraBack20"
        Me.optBraBack20.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optBraBack20.Properties.Appearance.Options.UseFont = True
        Me.optBraBack20.Properties.Caption = "Split"
        Me.optBraBack20.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraBack20.Properties.RadioGroupIndex = 1
        Me.optBraBack20.Size = New System.Drawing.Size(89, 20)
        Me.optBraBack20.TabIndex = 1
        Me.optBraBack20.TabStop = False
        Me.optBraBack20.Tag = "2"
        Me.optBraBack20.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl1.Location = New System.Drawing.Point(371, 431)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(147, 125)
        Me.GroupControl1.TabIndex = 132
        Me.GroupControl1.Text = "Styleline"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optBraStyleline1)
        Me.XtraScrollableControl9.Controls.Add(Me.optBraStyleline2)
        Me.XtraScrollableControl9.Controls.Add(Me.optBraStyleline3)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(143, 100)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optBraStyleline1
        '
        Me.optBraStyleline1.EditValue = True
        Me.optBraStyleline1.Enabled = False
        Me.optBraStyleline1.Location = New System.Drawing.Point(10, 7)
        Me.optBraStyleline1.Name = "optBraStyleline1"
        Me.optBraStyleline1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraStyleline1.Properties.Appearance.Options.UseFont = True
        Me.optBraStyleline1.Properties.Caption = "Straight"
        Me.optBraStyleline1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraStyleline1.Properties.RadioGroupIndex = 1
        Me.optBraStyleline1.Size = New System.Drawing.Size(92, 20)
        Me.optBraStyleline1.TabIndex = 1
        Me.optBraStyleline1.Tag = "1"
        '
        'optBraStyleline2
        '
        Me.optBraStyleline2.Enabled = False
        Me.optBraStyleline2.Location = New System.Drawing.Point(10, 33)
        Me.optBraStyleline2.Name = "optBraStyleline2"
        Me.optBraStyleline2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraStyleline2.Properties.Appearance.Options.UseFont = True
        Me.optBraStyleline2.Properties.Caption = "Vee Front"
        Me.optBraStyleline2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraStyleline2.Properties.RadioGroupIndex = 1
        Me.optBraStyleline2.Size = New System.Drawing.Size(92, 20)
        Me.optBraStyleline2.TabIndex = 2
        Me.optBraStyleline2.TabStop = False
        Me.optBraStyleline2.Tag = "2"
        '
        'optBraStyleline3
        '
        Me.optBraStyleline3.Enabled = False
        Me.optBraStyleline3.Location = New System.Drawing.Point(10, 60)
        Me.optBraStyleline3.Name = "optBraStyleline3"
        Me.optBraStyleline3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraStyleline3.Properties.Appearance.Options.UseFont = True
        Me.optBraStyleline3.Properties.Caption = "Bra Top"
        Me.optBraStyleline3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraStyleline3.Properties.RadioGroupIndex = 1
        Me.optBraStyleline3.Size = New System.Drawing.Size(92, 20)
        Me.optBraStyleline3.TabIndex = 6
        Me.optBraStyleline3.TabStop = False
        Me.optBraStyleline3.Tag = "3"
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl52)
        Me.GroupControl12.Location = New System.Drawing.Point(189, 357)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(166, 87)
        Me.GroupControl12.TabIndex = 131
        Me.GroupControl12.Text = "Bra Back Style"
        '
        'XtraScrollableControl52
        '
        Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl52.Controls.Add(Me.optBraBack2)
        Me.XtraScrollableControl52.Controls.Add(Me.optBraBack1)
        Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
        Me.XtraScrollableControl52.Size = New System.Drawing.Size(162, 62)
        Me.XtraScrollableControl52.TabIndex = 0
        '
        'optBraBack2
        '
        Me.optBraBack2.Location = New System.Drawing.Point(10, 33)
        Me.optBraBack2.Name = "optBraBack2"
        Me.optBraBack2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraBack2.Properties.Appearance.Options.UseFont = True
        Me.optBraBack2.Properties.Caption = "Straight"
        Me.optBraBack2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraBack2.Properties.RadioGroupIndex = 1
        Me.optBraBack2.Size = New System.Drawing.Size(104, 20)
        Me.optBraBack2.TabIndex = 1
        Me.optBraBack2.TabStop = False
        Me.optBraBack2.Tag = "3"
        '
        'optBraBack1
        '
        Me.optBraBack1.EditValue = True
        Me.optBraBack1.Location = New System.Drawing.Point(10, 7)
        Me.optBraBack1.Name = "optBraBack1"
        Me.optBraBack1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraBack1.Properties.Appearance.Options.UseFont = True
        Me.optBraBack1.Properties.Caption = "Scoop"
        Me.optBraBack1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraBack1.Properties.RadioGroupIndex = 1
        Me.optBraBack1.Size = New System.Drawing.Size(104, 20)
        Me.optBraBack1.TabIndex = 0
        Me.optBraBack1.Tag = "1"
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.XtraScrollableControl10)
        Me.GroupControl10.Location = New System.Drawing.Point(189, 251)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(166, 96)
        Me.GroupControl10.TabIndex = 130
        Me.GroupControl10.Text = "Bra Cup Seamline"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.optBraSeam2)
        Me.XtraScrollableControl10.Controls.Add(Me.optBraSeam1)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(162, 71)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'optBraSeam2
        '
        Me.optBraSeam2.Location = New System.Drawing.Point(10, 37)
        Me.optBraSeam2.Name = "optBraSeam2"
        Me.optBraSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraSeam2.Properties.Appearance.Options.UseFont = True
        Me.optBraSeam2.Properties.Caption = "Diagonal Cut"
        Me.optBraSeam2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraSeam2.Properties.RadioGroupIndex = 1
        Me.optBraSeam2.Size = New System.Drawing.Size(125, 20)
        Me.optBraSeam2.TabIndex = 1
        Me.optBraSeam2.TabStop = False
        Me.optBraSeam2.Tag = "2"
        '
        'optBraSeam1
        '
        Me.optBraSeam1.EditValue = True
        Me.optBraSeam1.Location = New System.Drawing.Point(10, 11)
        Me.optBraSeam1.Name = "optBraSeam1"
        Me.optBraSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraSeam1.Properties.Appearance.Options.UseFont = True
        Me.optBraSeam1.Properties.Caption = "Horizontal Cut"
        Me.optBraSeam1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraSeam1.Properties.RadioGroupIndex = 1
        Me.optBraSeam1.Size = New System.Drawing.Size(125, 20)
        Me.optBraSeam1.TabIndex = 0
        Me.optBraSeam1.Tag = "1"
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl9.Location = New System.Drawing.Point(189, 137)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(166, 103)
        Me.GroupControl9.TabIndex = 129
        Me.GroupControl9.Text = "Num Cup Seams"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optNumCupSeams2)
        Me.XtraScrollableControl3.Controls.Add(Me.optNumCupSeams1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(162, 78)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'optNumCupSeams2
        '
        Me.optNumCupSeams2.Location = New System.Drawing.Point(10, 40)
        Me.optNumCupSeams2.Name = "optNumCupSeams2"
        Me.optNumCupSeams2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNumCupSeams2.Properties.Appearance.Options.UseFont = True
        Me.optNumCupSeams2.Properties.Caption = "Three Piece Cup"
        Me.optNumCupSeams2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optNumCupSeams2.Properties.RadioGroupIndex = 1
        Me.optNumCupSeams2.Size = New System.Drawing.Size(132, 20)
        Me.optNumCupSeams2.TabIndex = 1
        Me.optNumCupSeams2.TabStop = False
        Me.optNumCupSeams2.Tag = "2"
        '
        'optNumCupSeams1
        '
        Me.optNumCupSeams1.EditValue = True
        Me.optNumCupSeams1.Location = New System.Drawing.Point(10, 11)
        Me.optNumCupSeams1.Name = "optNumCupSeams1"
        Me.optNumCupSeams1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNumCupSeams1.Properties.Appearance.Options.UseFont = True
        Me.optNumCupSeams1.Properties.Caption = "Two Piece Cup"
        Me.optNumCupSeams1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optNumCupSeams1.Properties.RadioGroupIndex = 1
        Me.optNumCupSeams1.Size = New System.Drawing.Size(132, 20)
        Me.optNumCupSeams1.TabIndex = 0
        Me.optNumCupSeams1.Tag = "1"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl6.Location = New System.Drawing.Point(369, 13)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(149, 175)
        Me.GroupControl6.TabIndex = 128
        Me.GroupControl6.Text = "Bra Cup Shape"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.optBraShape0)
        Me.XtraScrollableControl7.Controls.Add(Me.optBraShape1)
        Me.XtraScrollableControl7.Controls.Add(Me.optBraShape2)
        Me.XtraScrollableControl7.Controls.Add(Me.optBraShape3)
        Me.XtraScrollableControl7.Controls.Add(Me.optBraShape4)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(145, 150)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'optBraShape0
        '
        Me.optBraShape0.Location = New System.Drawing.Point(10, 114)
        Me.optBraShape0.Name = "optBraShape0"
        Me.optBraShape0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraShape0.Properties.Appearance.Options.UseFont = True
        Me.optBraShape0.Properties.Caption = "Minimizer"
        Me.optBraShape0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraShape0.Properties.RadioGroupIndex = 1
        Me.optBraShape0.Size = New System.Drawing.Size(102, 20)
        Me.optBraShape0.TabIndex = 4
        Me.optBraShape0.TabStop = False
        Me.optBraShape0.Tag = "0"
        '
        'optBraShape1
        '
        Me.optBraShape1.Location = New System.Drawing.Point(10, 89)
        Me.optBraShape1.Name = "optBraShape1"
        Me.optBraShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraShape1.Properties.Appearance.Options.UseFont = True
        Me.optBraShape1.Properties.Caption = "Flat"
        Me.optBraShape1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraShape1.Properties.RadioGroupIndex = 1
        Me.optBraShape1.Size = New System.Drawing.Size(102, 20)
        Me.optBraShape1.TabIndex = 4
        Me.optBraShape1.TabStop = False
        Me.optBraShape1.Tag = "1"
        '
        'optBraShape2
        '
        Me.optBraShape2.Location = New System.Drawing.Point(10, 64)
        Me.optBraShape2.Name = "optBraShape2"
        Me.optBraShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraShape2.Properties.Appearance.Options.UseFont = True
        Me.optBraShape2.Properties.Caption = "Oval"
        Me.optBraShape2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraShape2.Properties.RadioGroupIndex = 1
        Me.optBraShape2.Size = New System.Drawing.Size(102, 20)
        Me.optBraShape2.TabIndex = 4
        Me.optBraShape2.TabStop = False
        Me.optBraShape2.Tag = "2"
        '
        'optBraShape3
        '
        Me.optBraShape3.Location = New System.Drawing.Point(10, 39)
        Me.optBraShape3.Name = "optBraShape3"
        Me.optBraShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraShape3.Properties.Appearance.Options.UseFont = True
        Me.optBraShape3.Properties.Caption = "Round"
        Me.optBraShape3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraShape3.Properties.RadioGroupIndex = 1
        Me.optBraShape3.Size = New System.Drawing.Size(102, 20)
        Me.optBraShape3.TabIndex = 4
        Me.optBraShape3.TabStop = False
        Me.optBraShape3.Tag = "3"
        '
        'optBraShape4
        '
        Me.optBraShape4.EditValue = True
        Me.optBraShape4.Location = New System.Drawing.Point(10, 14)
        Me.optBraShape4.Name = "optBraShape4"
        Me.optBraShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraShape4.Properties.Appearance.Options.UseFont = True
        Me.optBraShape4.Properties.Caption = "Roundest"
        Me.optBraShape4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBraShape4.Properties.RadioGroupIndex = 1
        Me.optBraShape4.Size = New System.Drawing.Size(102, 20)
        Me.optBraShape4.TabIndex = 3
        Me.optBraShape4.Tag = "4"
        '
        'grpBNeck
        '
        Me.grpBNeck.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBNeck.Appearance.Options.UseBackColor = True
        Me.grpBNeck.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNeck.AppearanceCaption.Options.UseFont = True
        Me.grpBNeck.Controls.Add(Me.XtraScrollableControl4)
        Me.grpBNeck.Controls.Add(Me.optBNeck8)
        Me.grpBNeck.Controls.Add(Me.optBNeck9)
        Me.grpBNeck.Location = New System.Drawing.Point(189, 455)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(166, 101)
        Me.grpBNeck.TabIndex = 12
        Me.grpBNeck.Text = "Lower Bra Band"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optLowerBraBand2)
        Me.XtraScrollableControl4.Controls.Add(Me.optLowerBraBand1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(162, 76)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'optLowerBraBand2
        '
        Me.optLowerBraBand2.Location = New System.Drawing.Point(10, 41)
        Me.optLowerBraBand2.Name = "optLowerBraBand2"
        Me.optLowerBraBand2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLowerBraBand2.Properties.Appearance.Options.UseFont = True
        Me.optLowerBraBand2.Properties.Caption = "Partial Band"
        Me.optLowerBraBand2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLowerBraBand2.Properties.RadioGroupIndex = 1
        Me.optLowerBraBand2.Size = New System.Drawing.Size(125, 20)
        Me.optLowerBraBand2.TabIndex = 1
        Me.optLowerBraBand2.TabStop = False
        Me.optLowerBraBand2.Tag = "2"
        '
        'optLowerBraBand1
        '
        Me.optLowerBraBand1.EditValue = True
        Me.optLowerBraBand1.Location = New System.Drawing.Point(10, 11)
        Me.optLowerBraBand1.Name = "optLowerBraBand1"
        Me.optLowerBraBand1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLowerBraBand1.Properties.Appearance.Options.UseFont = True
        Me.optLowerBraBand1.Properties.Caption = "Full Band"
        Me.optLowerBraBand1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLowerBraBand1.Properties.RadioGroupIndex = 1
        Me.optLowerBraBand1.Size = New System.Drawing.Size(125, 20)
        Me.optLowerBraBand1.TabIndex = 0
        Me.optLowerBraBand1.Tag = "1"
        '
        'optBNeck8
        '
        Me.optBNeck8.Location = New System.Drawing.Point(8, 217)
        Me.optBNeck8.Name = "optBNeck8"
        Me.optBNeck8.Properties.Caption = "Cowl"
        Me.optBNeck8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBNeck8.Properties.RadioGroupIndex = 1
        Me.optBNeck8.Size = New System.Drawing.Size(71, 19)
        Me.optBNeck8.TabIndex = 3
        Me.optBNeck8.TabStop = False
        Me.optBNeck8.Tag = "8"
        Me.optBNeck8.Visible = False
        '
        'optBNeck9
        '
        Me.optBNeck9.Location = New System.Drawing.Point(8, 237)
        Me.optBNeck9.Name = "optBNeck9"
        Me.optBNeck9.Properties.Caption = "Pleated Cowl"
        Me.optBNeck9.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBNeck9.Properties.RadioGroupIndex = 1
        Me.optBNeck9.Size = New System.Drawing.Size(105, 19)
        Me.optBNeck9.TabIndex = 4
        Me.optBNeck9.TabStop = False
        Me.optBNeck9.Tag = "9"
        Me.optBNeck9.Visible = False
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl54)
        Me.GroupControl8.Location = New System.Drawing.Point(189, 13)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(166, 113)
        Me.GroupControl8.TabIndex = 13
        Me.GroupControl8.Text = "Upper Cup Style"
        '
        'XtraScrollableControl54
        '
        Me.XtraScrollableControl54.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl54.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl54.Controls.Add(Me.optUpperCup3)
        Me.XtraScrollableControl54.Controls.Add(Me.optUpperCup2)
        Me.XtraScrollableControl54.Controls.Add(Me.optUpperCup1)
        Me.XtraScrollableControl54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl54.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl54.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl54.Name = "XtraScrollableControl54"
        Me.XtraScrollableControl54.Size = New System.Drawing.Size(162, 88)
        Me.XtraScrollableControl54.TabIndex = 0
        '
        'optUpperCup3
        '
        Me.optUpperCup3.Location = New System.Drawing.Point(10, 57)
        Me.optUpperCup3.Name = "optUpperCup3"
        Me.optUpperCup3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUpperCup3.Properties.Appearance.Options.UseFont = True
        Me.optUpperCup3.Properties.Caption = "Demi Cup"
        Me.optUpperCup3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUpperCup3.Properties.RadioGroupIndex = 1
        Me.optUpperCup3.Size = New System.Drawing.Size(104, 20)
        Me.optUpperCup3.TabIndex = 1
        Me.optUpperCup3.TabStop = False
        Me.optUpperCup3.Tag = "3"
        '
        'optUpperCup2
        '
        Me.optUpperCup2.Location = New System.Drawing.Point(10, 34)
        Me.optUpperCup2.Name = "optUpperCup2"
        Me.optUpperCup2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUpperCup2.Properties.Appearance.Options.UseFont = True
        Me.optUpperCup2.Properties.Caption = "Strap Tab"
        Me.optUpperCup2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUpperCup2.Properties.RadioGroupIndex = 1
        Me.optUpperCup2.Size = New System.Drawing.Size(104, 20)
        Me.optUpperCup2.TabIndex = 1
        Me.optUpperCup2.TabStop = False
        Me.optUpperCup2.Tag = "2"
        '
        'optUpperCup1
        '
        Me.optUpperCup1.EditValue = True
        Me.optUpperCup1.Location = New System.Drawing.Point(10, 10)
        Me.optUpperCup1.Name = "optUpperCup1"
        Me.optUpperCup1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUpperCup1.Properties.Appearance.Options.UseFont = True
        Me.optUpperCup1.Properties.Caption = "Full Cup"
        Me.optUpperCup1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUpperCup1.Properties.RadioGroupIndex = 1
        Me.optUpperCup1.Size = New System.Drawing.Size(89, 20)
        Me.optUpperCup1.TabIndex = 0
        Me.optUpperCup1.Tag = "1"
        '
        'grpUClosure
        '
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True
        Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUClosure.AppearanceCaption.Options.UseFont = True
        Me.grpUClosure.Controls.Add(Me.XtraScrollableControl5)
        Me.grpUClosure.Location = New System.Drawing.Point(371, 202)
        Me.grpUClosure.Name = "grpUClosure"
        Me.grpUClosure.Size = New System.Drawing.Size(147, 208)
        Me.grpUClosure.TabIndex = 6
        Me.grpUClosure.Text = "Bra Closure"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
    End Sub
End Class
