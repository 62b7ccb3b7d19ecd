Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthnic))
        GroupControl48.Size = New System.Drawing.Size(200, 257)
        GroupControl48.TabIndex = 366
        GroupControl48.Text = "Back Neck"
        lstBNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstBNeckStyles.Appearance.Options.UseFont = True
        lstBNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        lstBNeckStyles.ImageList = imgStyles
        lstBNeckStyles.Location = New System.Drawing.Point(2, 23)
        lstBNeckStyles.Name = "lstBNeckStyles"
        lstBNeckStyles.Size = New System.Drawing.Size(196, 232)
        lstBNeckStyles.TabIndex = 361
        imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        imgStyles.TransparentColor = System.Drawing.Color.Transparent
        imgStyles.Images.SetKeyName(0, "B0.png")
        imgStyles.Images.SetKeyName(1, "B1.png")
        imgStyles.Images.SetKeyName(2, "B2.png")
        imgStyles.Images.SetKeyName(3, "B3.png")
        imgStyles.Images.SetKeyName(4, "B4.png")
        imgStyles.Images.SetKeyName(5, "B5.png")
        imgStyles.Images.SetKeyName(6, "B6.png")
        imgStyles.Images.SetKeyName(7, "B7.png")
        imgStyles.Images.SetKeyName(8, "B8.png")
        imgStyles.Images.SetKeyName(9, "B9.png")
        imgStyles.Images.SetKeyName(10, "B10.png")
        imgStyles.Images.SetKeyName(11, "B11.png")
        grpBWaistStyle.Appearance.BackColor = System.Drawing.Color.White
        grpBWaistStyle.Appearance.Options.UseBackColor = True
        grpBWaistStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpBWaistStyle.AppearanceCaption.Options.UseFont = True
        grpBWaistStyle.Controls.Add(XtraScrollableControl68)
        grpBWaistStyle.Location = New System.Drawing.Point(710, 508)
        grpBWaistStyle.Name = "grpBWaistStyle"
        grpBWaistStyle.Size = New System.Drawing.Size(162, 84)
        grpBWaistStyle.TabIndex = 375
        grpBWaistStyle.Text = "Back Waist Style"
        '
        'XtraScrollableControl68
        '
        XtraScrollableControl68.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl68.Appearance.Options.UseBackColor = True
        XtraScrollableControl68.Controls.Add(optBWaistStyle2)
        XtraScrollableControl68.Controls.Add(optBWaistStyle1)
        XtraScrollableControl68.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl68.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl68.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl68.Name = "XtraScrollableControl68"
        XtraScrollableControl68.Size = New System.Drawing.Size(158, 59)
        XtraScrollableControl68.TabIndex = 0
        '
        'optBWaistStyle2
        '
        optBWaistStyle2.Enabled = False
        optBWaistStyle2.Location = New System.Drawing.Point(13, 30)
        optBWaistStyle2.Name = "optBWaistStyle2"
        optBWaistStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistStyle2.Properties.Appearance.Options.UseFont = True
        optBWaistStyle2.Properties.Caption = "Curved"
        optBWaistStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBWaistStyle2.Properties.RadioGroupIndex = 1
        optBWaistStyle2.Size = New System.Drawing.Size(103, 20)
        optBWaistStyle2.TabIndex = 1
        optBWaistStyle2.TabStop = False
        optBWaistStyle2.Tag = "2"
        '
        'optBWaistStyle1
        '
        optBWaistStyle1.EditValue = True
        optBWaistStyle1.Enabled = False
        optBWaistStyle1.Location = New System.Drawing.Point(13, 5)
        optBWaistStyle1.Name = "optBWaistStyle1"
        optBWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistStyle1.Properties.Appearance.Options.UseFont = True
        optBWaistStyle1.Properties.Caption = "Straight"
        optBWaistStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBWaistStyle1.Properties.RadioGroupIndex = 1
        optBWaistStyle1.Size = New System.Drawing.Size(103, 20)
        optBWaistStyle1.TabIndex = 0
        optBWaistStyle1.Tag = "1"
        '
        'grpFWaistStyle
        '
        grpFWaistStyle.Appearance.BackColor = System.Drawing.Color.White
        grpFWaistStyle.Appearance.Options.UseBackColor = True
        grpFWaistStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpFWaistStyle.AppearanceCaption.Options.UseFont = True
        grpFWaistStyle.Controls.Add(XtraScrollableControl67)
        grpFWaistStyle.Location = New System.Drawing.Point(710, 414)
        grpFWaistStyle.Name = "grpFWaistStyle"
        grpFWaistStyle.Size = New System.Drawing.Size(162, 84)
        grpFWaistStyle.TabIndex = 374
        grpFWaistStyle.Text = "Front Waist Style"
        '
        'XtraScrollableControl67
        '
        XtraScrollableControl67.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl67.Appearance.Options.UseBackColor = True
        XtraScrollableControl67.Controls.Add(optFWaistStyle2)
        XtraScrollableControl67.Controls.Add(optFWaistStyle1)
        XtraScrollableControl67.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl67.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl67.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl67.Name = "XtraScrollableControl67"
        XtraScrollableControl67.Size = New System.Drawing.Size(158, 59)
        XtraScrollableControl67.TabIndex = 0
        '
        'optFWaistStyle2
        '
        optFWaistStyle2.Enabled = False
        optFWaistStyle2.Location = New System.Drawing.Point(13, 29)
        optFWaistStyle2.Name = "optFWaistStyle2"
        optFWaistStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistStyle2.Properties.Appearance.Options.UseFont = True
        optFWaistStyle2.Properties.Caption = "Curved"
        optFWaistStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFWaistStyle2.Properties.RadioGroupIndex = 1
        optFWaistStyle2.Size = New System.Drawing.Size(103, 20)
        optFWaistStyle2.TabIndex = 1
        optFWaistStyle2.TabStop = False
        optFWaistStyle2.Tag = "2"
        '
        'optFWaistStyle1
        '
        optFWaistStyle1.EditValue = True
        optFWaistStyle1.Enabled = False
        optFWaistStyle1.Location = New System.Drawing.Point(13, 4)
        optFWaistStyle1.Name = "optFWaistStyle1"
        optFWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistStyle1.Properties.Appearance.Options.UseFont = True
        optFWaistStyle1.Properties.Caption = "Straight"
        optFWaistStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFWaistStyle1.Properties.RadioGroupIndex = 1
        optFWaistStyle1.Size = New System.Drawing.Size(103, 20)
        optFWaistStyle1.TabIndex = 0
        optFWaistStyle1.Tag = "1"
        '
        'grpSkirts
        '
        grpSkirts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        grpSkirts.Appearance.Options.UseFont = True
        grpSkirts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSkirts.AppearanceCaption.Options.UseFont = True
        grpSkirts.Controls.Add(lstSkirtStyle)
        grpSkirts.Location = New System.Drawing.Point(890, 171)
        grpSkirts.Name = "grpSkirts"
        grpSkirts.Size = New System.Drawing.Size(168, 162)
        grpSkirts.TabIndex = 367
        grpSkirts.Text = "Skirt Style"
        '
        'lstSkirtStyle
        '
        lstSkirtStyle.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSkirtStyle.Appearance.Options.UseFont = True
        lstSkirtStyle.Dock = System.Windows.Forms.DockStyle.Fill
        lstSkirtStyle.Enabled = False
        lstSkirtStyle.ImageList = imgStyles
        lstSkirtStyle.Location = New System.Drawing.Point(2, 23)
        lstSkirtStyle.Name = "lstSkirtStyle"
        lstSkirtStyle.Size = New System.Drawing.Size(164, 137)
        lstSkirtStyle.TabIndex = 361
        '
        'GroupControl34
        '
        GroupControl34.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl34.Appearance.Options.UseFont = True
        GroupControl34.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl34.AppearanceCaption.Options.UseFont = True
        GroupControl34.Controls.Add(lstFNeckStyles)
        GroupControl34.Location = New System.Drawing.Point(492, 6)
        GroupControl34.Name = "GroupControl34"
        GroupControl34.Size = New System.Drawing.Size(200, 412)
        GroupControl34.TabIndex = 365
        GroupControl34.Text = "Front Neck"
        '
        'lstFNeckStyles
        '
        lstFNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstFNeckStyles.Appearance.Options.UseFont = True
        lstFNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        lstFNeckStyles.ImageList = imgStyles
        lstFNeckStyles.Location = New System.Drawing.Point(2, 23)
        lstFNeckStyles.Name = "lstFNeckStyles"
        lstFNeckStyles.Size = New System.Drawing.Size(196, 387)
        lstFNeckStyles.TabIndex = 361
        '
        'grpHemSweep
        '
        grpHemSweep.Appearance.BackColor = System.Drawing.Color.White
        grpHemSweep.Appearance.Options.UseBackColor = True
        grpHemSweep.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpHemSweep.AppearanceCaption.Options.UseFont = True
        grpHemSweep.Controls.Add(XtraScrollableControl13)
        grpHemSweep.Location = New System.Drawing.Point(890, 346)
        grpHemSweep.Name = "grpHemSweep"
        grpHemSweep.Size = New System.Drawing.Size(168, 84)
        grpHemSweep.TabIndex = 12
        grpHemSweep.Text = "Hem Sweep"
        '
        'XtraScrollableControl13
        '
        XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl13.Appearance.Options.UseBackColor = True
        XtraScrollableControl13.Controls.Add(optHemSweep2)
        XtraScrollableControl13.Controls.Add(optHemSweep1)
        XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl13.Name = "XtraScrollableControl13"
        XtraScrollableControl13.Size = New System.Drawing.Size(164, 59)
        XtraScrollableControl13.TabIndex = 0
        '
        'optHemSweep2
        '
        optHemSweep2.Location = New System.Drawing.Point(12, 30)
        optHemSweep2.Name = "optHemSweep2"
        optHemSweep2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemSweep2.Properties.Appearance.Options.UseFont = True
        optHemSweep2.Properties.Caption = "Flared"
        optHemSweep2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optHemSweep2.Properties.RadioGroupIndex = 1
        optHemSweep2.Size = New System.Drawing.Size(110, 20)
        optHemSweep2.TabIndex = 1
        optHemSweep2.TabStop = False
        optHemSweep2.Tag = "2"
        '
        'optHemSweep1
        '
        optHemSweep1.EditValue = True
        optHemSweep1.Location = New System.Drawing.Point(12, 5)
        optHemSweep1.Name = "optHemSweep1"
        optHemSweep1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemSweep1.Properties.Appearance.Options.UseFont = True
        optHemSweep1.Properties.Caption = "Straight"
        optHemSweep1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optHemSweep1.Properties.RadioGroupIndex = 1
        optHemSweep1.Size = New System.Drawing.Size(110, 20)
        optHemSweep1.TabIndex = 0
        optHemSweep1.Tag = "1"
        '
        'grpPic
        '
        grpPic.Appearance.BackColor = System.Drawing.Color.White
        grpPic.Appearance.Options.UseBackColor = True
        grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpPic.AppearanceCaption.Options.UseFont = True
        grpPic.Controls.Add(picStyle)
        grpPic.Location = New System.Drawing.Point(16, 6)
        grpPic.Name = "grpPic"
        grpPic.Size = New System.Drawing.Size(229, 417)
        grpPic.TabIndex = 362
        '
        'picStyle
        '
        picStyle.Dock = System.Windows.Forms.DockStyle.Fill
        picStyle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picStyle.Location = New System.Drawing.Point(2, 23)
        picStyle.Name = "picStyle"
        picStyle.Size = New System.Drawing.Size(225, 392)
        picStyle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picStyle.TabIndex = 125
        picStyle.TabStop = False
        '
        'GroupControl22
        '
        GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl22.Appearance.Options.UseFont = True
        GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl22.AppearanceCaption.Options.UseFont = True
        GroupControl22.Controls.Add(lstStyles)
        GroupControl22.Location = New System.Drawing.Point(259, 6)
        GroupControl22.Name = "GroupControl22"
        GroupControl22.Size = New System.Drawing.Size(216, 679)
        GroupControl22.TabIndex = 361
        GroupControl22.Text = "Style"
        '
        'lstStyles
        '
        lstStyles.Appearance.BackColor = System.Drawing.Color.White
        lstStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstStyles.Appearance.Options.UseBackColor = True
        lstStyles.Appearance.Options.UseFont = True
        lstStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        lstStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstStyles.AppearanceHighlight.Options.UseBackColor = True
        lstStyles.AppearanceHighlight.Options.UseFont = True
        lstStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        lstStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstStyles.AppearanceSelected.Options.UseBackColor = True
        lstStyles.AppearanceSelected.Options.UseFont = True
        lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        lstStyles.ImageList = imgStyles
        lstStyles.Location = New System.Drawing.Point(2, 23)
        lstStyles.Name = "lstStyles"
        lstStyles.Size = New System.Drawing.Size(212, 654)
        lstStyles.TabIndex = 361
        '
        'grpSideseam
        '
        grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        grpSideseam.Appearance.Options.UseBackColor = True
        grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSideseam.AppearanceCaption.Options.UseFont = True
        grpSideseam.Controls.Add(XtraScrollableControl6)
        grpSideseam.Location = New System.Drawing.Point(710, 318)
        grpSideseam.Name = "grpSideseam"
        grpSideseam.Size = New System.Drawing.Size(162, 84)
        grpSideseam.TabIndex = 62
        grpSideseam.Text = "Waist Fit"
        '
        'XtraScrollableControl6
        '
        XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl6.Appearance.Options.UseBackColor = True
        XtraScrollableControl6.Controls.Add(optWaistFit2)
        XtraScrollableControl6.Controls.Add(optWaistFit1)
        XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl6.Name = "XtraScrollableControl6"
        XtraScrollableControl6.Size = New System.Drawing.Size(158, 59)
        XtraScrollableControl6.TabIndex = 0
        '
        'optWaistFit2
        '
        optWaistFit2.Location = New System.Drawing.Point(13, 29)
        optWaistFit2.Name = "optWaistFit2"
        optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit2.Properties.Appearance.Options.UseFont = True
        optWaistFit2.Properties.Caption = "Unfitted"
        optWaistFit2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optWaistFit2.Properties.RadioGroupIndex = 1
        optWaistFit2.Size = New System.Drawing.Size(100, 20)
        optWaistFit2.TabIndex = 1
        optWaistFit2.TabStop = False
        optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        optWaistFit1.EditValue = True
        optWaistFit1.Location = New System.Drawing.Point(13, 3)
        optWaistFit1.Name = "optWaistFit1"
        optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit1.Properties.Appearance.Options.UseFont = True
        optWaistFit1.Properties.Caption = "Shaped"
        optWaistFit1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optWaistFit1.Properties.RadioGroupIndex = 1
        optWaistFit1.Size = New System.Drawing.Size(100, 20)
        optWaistFit1.TabIndex = 0
        optWaistFit1.Tag = "1"
        '
        'tabDarts
        '
        tabDarts.AutoScroll = True
        tabDarts.Controls.Add(optFTorsoDarts2)
        tabDarts.Controls.Add(optBTorsoDarts2)
        tabDarts.Controls.Add(optFTorsoDarts4)
        tabDarts.Controls.Add(grpBTorsoDarts)
        tabDarts.Controls.Add(optFTorsoDarts3)
        tabDarts.Controls.Add(optBTorsoDarts4)
        tabDarts.Controls.Add(grpFTorsoDarts)
        tabDarts.Controls.Add(optBTorsoDarts3)
        tabDarts.Controls.Add(cmbBTorsoDartPos)
        tabDarts.Controls.Add(cmbBLDartLength)
        tabDarts.Controls.Add(GroupControl3)
        tabDarts.Controls.Add(cmbBUDartLength)
        tabDarts.Controls.Add(cmbShoulderDartPos)
        tabDarts.Controls.Add(cmbFLDartLength)
        tabDarts.Controls.Add(grpBDartStyle)
        tabDarts.Controls.Add(grpFDartStyle)
        tabDarts.Controls.Add(GroupControl10)
        tabDarts.Controls.Add(GroupControl37)
        tabDarts.Controls.Add(GroupControl35)
        tabDarts.Controls.Add(GroupControl36)
        tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
        tabDarts.Name = "tabDarts"
        tabDarts.Size = New System.Drawing.Size(1078, 706)
        tabDarts.Text = "Darts"
        '
        'optFTorsoDarts2
        '
        optFTorsoDarts2.Location = New System.Drawing.Point(475, 497)
        optFTorsoDarts2.Name = "optFTorsoDarts2"
        optFTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts2.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts2.Properties.Caption = "2 Darts"
        optFTorsoDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFTorsoDarts2.Properties.RadioGroupIndex = 1
        optFTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts2.TabIndex = 2
        optFTorsoDarts2.TabStop = False
        optFTorsoDarts2.Tag = "2"
        optFTorsoDarts2.Visible = False
        '
        'optBTorsoDarts2
        '
        optBTorsoDarts2.Location = New System.Drawing.Point(375, 496)
        optBTorsoDarts2.Name = "optBTorsoDarts2"
        optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts2.Properties.Caption = "2 Darts"
        optBTorsoDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBTorsoDarts2.Properties.RadioGroupIndex = 1
        optBTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts2.TabIndex = 2
        optBTorsoDarts2.TabStop = False
        optBTorsoDarts2.Tag = "2"
        optBTorsoDarts2.Visible = False
        '
        'optFTorsoDarts4
        '
        optFTorsoDarts4.Location = New System.Drawing.Point(475, 547)
        optFTorsoDarts4.Name = "optFTorsoDarts4"
        optFTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts4.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts4.Properties.Caption = "4 Darts"
        optFTorsoDarts4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFTorsoDarts4.Properties.RadioGroupIndex = 1
        optFTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts4.TabIndex = 1
        optFTorsoDarts4.TabStop = False
        optFTorsoDarts4.Tag = "4"
        optFTorsoDarts4.Visible = False
        '
        'grpBTorsoDarts
        '
        grpBTorsoDarts.Appearance.BackColor = System.Drawing.Color.White
        grpBTorsoDarts.Appearance.Options.UseBackColor = True
        grpBTorsoDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpBTorsoDarts.AppearanceCaption.Options.UseFont = True
        grpBTorsoDarts.Controls.Add(XtraScrollableControl17)
        grpBTorsoDarts.Location = New System.Drawing.Point(427, 145)
        grpBTorsoDarts.Name = "grpBTorsoDarts"
        grpBTorsoDarts.Size = New System.Drawing.Size(154, 107)
        grpBTorsoDarts.TabIndex = 370
        grpBTorsoDarts.Text = "Back Torso Darts"
        '
        'XtraScrollableControl17
        '
        XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl17.Appearance.Options.UseBackColor = True
        XtraScrollableControl17.Controls.Add(optBTorsoDarts1)
        XtraScrollableControl17.Controls.Add(optBTorsoDarts0)
        XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl17.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl17.Name = "XtraScrollableControl17"
        XtraScrollableControl17.Size = New System.Drawing.Size(150, 82)
        XtraScrollableControl17.TabIndex = 0
        '
        'optBTorsoDarts1
        '
        optBTorsoDarts1.EditValue = True
        optBTorsoDarts1.Location = New System.Drawing.Point(17, 41)
        optBTorsoDarts1.Name = "optBTorsoDarts1"
        optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts1.Properties.Caption = "1 Dart"
        optBTorsoDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBTorsoDarts1.Properties.RadioGroupIndex = 1
        optBTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts1.TabIndex = 1
        optBTorsoDarts1.Tag = "1"
        '
        'optBTorsoDarts0
        '
        optBTorsoDarts0.Location = New System.Drawing.Point(17, 9)
        optBTorsoDarts0.Name = "optBTorsoDarts0"
        optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts0.Properties.Caption = "0 Darts"
        optBTorsoDarts0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBTorsoDarts0.Properties.RadioGroupIndex = 1
        optBTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts0.TabIndex = 0
        optBTorsoDarts0.TabStop = False
        optBTorsoDarts0.Tag = "0"
        '
        'optFTorsoDarts3
        '
        optFTorsoDarts3.Location = New System.Drawing.Point(475, 522)
        optFTorsoDarts3.Name = "optFTorsoDarts3"
        optFTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts3.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts3.Properties.Caption = "3 Darts"
        optFTorsoDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFTorsoDarts3.Properties.RadioGroupIndex = 1
        optFTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts3.TabIndex = 1
        optFTorsoDarts3.TabStop = False
        optFTorsoDarts3.Tag = "3"
        optFTorsoDarts3.Visible = False
        '
        'optBTorsoDarts4
        '
        optBTorsoDarts4.Location = New System.Drawing.Point(375, 548)
        optBTorsoDarts4.Name = "optBTorsoDarts4"
        optBTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts4.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts4.Properties.Caption = "4 Darts"
        optBTorsoDarts4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBTorsoDarts4.Properties.RadioGroupIndex = 1
        optBTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts4.TabIndex = 1
        optBTorsoDarts4.TabStop = False
        optBTorsoDarts4.Tag = "4"
        optBTorsoDarts4.Visible = False
        '
        'grpFTorsoDarts
        '
        grpFTorsoDarts.Appearance.BackColor = System.Drawing.Color.White
        grpFTorsoDarts.Appearance.Options.UseBackColor = True
        grpFTorsoDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpFTorsoDarts.AppearanceCaption.Options.UseFont = True
        grpFTorsoDarts.Controls.Add(XtraScrollableControl16)
        grpFTorsoDarts.Location = New System.Drawing.Point(427, 18)
        grpFTorsoDarts.Name = "grpFTorsoDarts"
        grpFTorsoDarts.Size = New System.Drawing.Size(154, 111)
        grpFTorsoDarts.TabIndex = 369
        grpFTorsoDarts.Text = "Front Torso Darts"
        '
        'XtraScrollableControl16
        '
        XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl16.Appearance.Options.UseBackColor = True
        XtraScrollableControl16.Controls.Add(optFTorsoDarts1)
        XtraScrollableControl16.Controls.Add(optFTorsoDarts0)
        XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl16.Name = "XtraScrollableControl16"
        XtraScrollableControl16.Size = New System.Drawing.Size(150, 86)
        XtraScrollableControl16.TabIndex = 0
        '
        'optFTorsoDarts1
        '
        optFTorsoDarts1.EditValue = True
        optFTorsoDarts1.Location = New System.Drawing.Point(17, 42)
        optFTorsoDarts1.Name = "optFTorsoDarts1"
        optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts1.Properties.Caption = "1 Dart"
        optFTorsoDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFTorsoDarts1.Properties.RadioGroupIndex = 1
        optFTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts1.TabIndex = 1
        optFTorsoDarts1.Tag = "1"
        '
        'optFTorsoDarts0
        '
        optFTorsoDarts0.Location = New System.Drawing.Point(17, 11)
        optFTorsoDarts0.Name = "optFTorsoDarts0"
        optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts0.Properties.Caption = "0 Darts"
        optFTorsoDarts0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFTorsoDarts0.Properties.RadioGroupIndex = 1
        optFTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts0.TabIndex = 0
        optFTorsoDarts0.TabStop = False
        optFTorsoDarts0.Tag = "0"
        '
        'optBTorsoDarts3
        '
        optBTorsoDarts3.Location = New System.Drawing.Point(375, 523)
        optBTorsoDarts3.Name = "optBTorsoDarts3"
        optBTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts3.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts3.Properties.Caption = "3 Darts"
        optBTorsoDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBTorsoDarts3.Properties.RadioGroupIndex = 1
        optBTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts3.TabIndex = 1
        optBTorsoDarts3.TabStop = False
        optBTorsoDarts3.Tag = "3"
        optBTorsoDarts3.Visible = False
        '
        'cmbBTorsoDartPos
        '
        cmbBTorsoDartPos.Location = New System.Drawing.Point(561, 463)
        cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbBTorsoDartPos.Properties.DropDownRows = 15
        cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBTorsoDartPos.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        cmbBTorsoDartPos.Size = New System.Drawing.Size(63, 22)
        cmbBTorsoDartPos.TabIndex = 42
        cmbBTorsoDartPos.Visible = False
        '
        'cmbBLDartLength
        '
        cmbBLDartLength.Location = New System.Drawing.Point(576, 546)
        cmbBLDartLength.Name = "cmbBLDartLength"
        cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbBLDartLength.Properties.DropDownRows = 15
        cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBLDartLength.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        cmbBLDartLength.Size = New System.Drawing.Size(63, 22)
        cmbBLDartLength.TabIndex = 32
        cmbBLDartLength.Visible = False
        '
        'GroupControl3
        '
        GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl3.Appearance.Options.UseFont = True
        GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl3.AppearanceCaption.Options.UseFont = True
        GroupControl3.Controls.Add(lstBackDarts)
        GroupControl3.Location = New System.Drawing.Point(21, 277)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New System.Drawing.Size(170, 156)
        GroupControl3.TabIndex = 368
        GroupControl3.Text = "Back Darts"
        '
        'lstBackDarts
        '
        lstBackDarts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstBackDarts.Appearance.Options.UseFont = True
        lstBackDarts.Dock = System.Windows.Forms.DockStyle.Fill
        lstBackDarts.ImageList = imgStyles
        lstBackDarts.Location = New System.Drawing.Point(2, 23)
        lstBackDarts.Name = "lstBackDarts"
        lstBackDarts.Size = New System.Drawing.Size(166, 131)
        lstBackDarts.TabIndex = 361
        '
        'cmbBUDartLength
        '
        cmbBUDartLength.Location = New System.Drawing.Point(576, 520)
        cmbBUDartLength.Name = "cmbBUDartLength"
        cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbBUDartLength.Properties.DropDownRows = 15
        cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBUDartLength.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        cmbBUDartLength.Size = New System.Drawing.Size(63, 22)
        cmbBUDartLength.TabIndex = 31
        cmbBUDartLength.Visible = False
        '
        'cmbShoulderDartPos
        '
        cmbShoulderDartPos.Location = New System.Drawing.Point(561, 435)
        cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
        cmbShoulderDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbShoulderDartPos.Properties.DropDownRows = 15
        cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderDartPos.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        cmbShoulderDartPos.Size = New System.Drawing.Size(63, 22)
        cmbShoulderDartPos.TabIndex = 40
        cmbShoulderDartPos.Visible = False
        '
        'cmbFLDartLength
        '
        cmbFLDartLength.Location = New System.Drawing.Point(576, 495)
        cmbFLDartLength.Name = "cmbFLDartLength"
        cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbFLDartLength.Properties.DropDownRows = 15
        cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFLDartLength.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        cmbFLDartLength.Size = New System.Drawing.Size(63, 22)
        cmbFLDartLength.TabIndex = 30
        cmbFLDartLength.Visible = False
        '
        'grpBDartStyle
        '
        grpBDartStyle.Appearance.BackColor = System.Drawing.Color.White
        grpBDartStyle.Appearance.Options.UseBackColor = True
        grpBDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpBDartStyle.AppearanceCaption.Options.UseFont = True
        grpBDartStyle.Controls.Add(XtraScrollableControl8)
        grpBDartStyle.Location = New System.Drawing.Point(666, 400)
        grpBDartStyle.Name = "grpBDartStyle"
        grpBDartStyle.Size = New System.Drawing.Size(171, 117)
        grpBDartStyle.TabIndex = 66
        grpBDartStyle.Text = "Back Dart Style"
        grpBDartStyle.Visible = False
        '
        'XtraScrollableControl8
        '
        XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl8.Appearance.Options.UseBackColor = True
        XtraScrollableControl8.Controls.Add(optBDartStyle2)
        XtraScrollableControl8.Controls.Add(optBDartStyle1)
        XtraScrollableControl8.Controls.Add(optBDartStyle0)
        XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl8.Name = "XtraScrollableControl8"
        XtraScrollableControl8.Size = New System.Drawing.Size(167, 92)
        XtraScrollableControl8.TabIndex = 0
        '
        'optBDartStyle2
        '
        optBDartStyle2.Location = New System.Drawing.Point(9, 56)
        optBDartStyle2.Name = "optBDartStyle2"
        optBDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDartStyle2.Properties.Appearance.Options.UseFont = True
        optBDartStyle2.Properties.Caption = "Gathers"
        optBDartStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBDartStyle2.Properties.RadioGroupIndex = 1
        optBDartStyle2.Size = New System.Drawing.Size(101, 20)
        optBDartStyle2.TabIndex = 5
        optBDartStyle2.TabStop = False
        optBDartStyle2.Tag = "2"
        '
        'optBDartStyle1
        '
        optBDartStyle1.Location = New System.Drawing.Point(8, 31)
        optBDartStyle1.Name = "optBDartStyle1"
        optBDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDartStyle1.Properties.Appearance.Options.UseFont = True
        optBDartStyle1.Properties.Caption = "Curved"
        optBDartStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optBDartStyle1.Properties.RadioGroupIndex = 1
        optBDartStyle1.Size = New System.Drawing.Size(105, 20)
        optBDartStyle1.TabIndex = 4
    End Sub

End Class
