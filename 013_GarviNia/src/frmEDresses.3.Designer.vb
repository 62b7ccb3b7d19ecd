Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDresses))
        Me.GroupControl34.TabIndex = 365
        Me.GroupControl34.Text = "Front Neck"
        Me.lstFNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFNeckStyles.Appearance.Options.UseFont = True
        Me.lstFNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFNeckStyles.ImageList = Me.imgStyles
        Me.lstFNeckStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstFNeckStyles.Name = "lstFNeckStyles"
        Me.lstFNeckStyles.Size = New System.Drawing.Size(163, 288)
        Me.lstFNeckStyles.TabIndex = 361
        Me.grpHemSweep.Appearance.BackColor = System.Drawing.Color.White
        Me.grpHemSweep.Appearance.Options.UseBackColor = True
        Me.grpHemSweep.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHemSweep.AppearanceCaption.Options.UseFont = True
        Me.grpHemSweep.Controls.Add(Me.XtraScrollableControl13)
        Me.grpHemSweep.Location = New System.Drawing.Point(663, 323)
        Me.grpHemSweep.Name = "grpHemSweep"
        Me.grpHemSweep.Size = New System.Drawing.Size(164, 85)
        Me.grpHemSweep.TabIndex = 12
        Me.grpHemSweep.Text = "Hem Sweep"
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.optHemSweep2)
        Me.XtraScrollableControl13.Controls.Add(Me.optHemSweep1)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(160, 60)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'optHemSweep2
        '
        Me.optHemSweep2.Location = New System.Drawing.Point(12, 33)
        Me.optHemSweep2.Name = "optHemSweep2"
        Me.optHemSweep2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemSweep2.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep2.Properties.Caption = "Flared"
        Me.optHemSweep2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemSweep2.Properties.RadioGroupIndex = 1
        Me.optHemSweep2.Size = New System.Drawing.Size(110, 20)
        Me.optHemSweep2.TabIndex = 1
        Me.optHemSweep2.TabStop = False
        Me.optHemSweep2.Tag = "2"
        '
        'optHemSweep1
        '
        Me.optHemSweep1.EditValue = True
        Me.optHemSweep1.Location = New System.Drawing.Point(12, 5)
        Me.optHemSweep1.Name = "optHemSweep1"
        Me.optHemSweep1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemSweep1.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep1.Properties.Caption = "Straight"
        Me.optHemSweep1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemSweep1.Properties.RadioGroupIndex = 1
        Me.optHemSweep1.Size = New System.Drawing.Size(110, 20)
        Me.optHemSweep1.TabIndex = 0
        Me.optHemSweep1.Tag = "1"
        '
        'grpPic
        '
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picStyle)
        Me.grpPic.Location = New System.Drawing.Point(8, 6)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(229, 417)
        Me.grpPic.TabIndex = 362
        '
        'picStyle
        '
        Me.picStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picStyle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picStyle.Location = New System.Drawing.Point(2, 23)
        Me.picStyle.Name = "picStyle"
        Me.picStyle.Size = New System.Drawing.Size(225, 392)
        Me.picStyle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picStyle.TabIndex = 125
        Me.picStyle.TabStop = False
        '
        'GroupControl22
        '
        Me.GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(251, 6)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(210, 417)
        Me.GroupControl22.TabIndex = 361
        Me.GroupControl22.Text = "Style"
        '
        'lstStyles
        '
        Me.lstStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStyles.Appearance.Options.UseBackColor = True
        Me.lstStyles.Appearance.Options.UseFont = True
        Me.lstStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstStyles.AppearanceSelected.Options.UseFont = True
        Me.lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStyles.ImageList = Me.imgStyles
        Me.lstStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstStyles.Name = "lstStyles"
        Me.lstStyles.Size = New System.Drawing.Size(206, 392)
        Me.lstStyles.TabIndex = 361
        '
        'grpSideseam
        '
        Me.grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSideseam.Appearance.Options.UseBackColor = True
        Me.grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSideseam.AppearanceCaption.Options.UseFont = True
        Me.grpSideseam.Controls.Add(Me.XtraScrollableControl6)
        Me.grpSideseam.Location = New System.Drawing.Point(663, 426)
        Me.grpSideseam.Name = "grpSideseam"
        Me.grpSideseam.Size = New System.Drawing.Size(162, 85)
        Me.grpSideseam.TabIndex = 62
        Me.grpSideseam.Text = "Waist Fit"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl6.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(158, 60)
        Me.XtraScrollableControl6.TabIndex = 0
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Location = New System.Drawing.Point(13, 34)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Unfitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(100, 20)
        Me.optWaistFit2.TabIndex = 1
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Location = New System.Drawing.Point(13, 5)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Shaped"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(100, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.Tag = "1"
        '
        'tabDarts
        '
        Me.tabDarts.AutoScroll = True
        Me.tabDarts.Controls.Add(Me.grpBTorsoDarts)
        Me.tabDarts.Controls.Add(Me.grpFTorsoDarts)
        Me.tabDarts.Controls.Add(Me.GroupControl3)
        Me.tabDarts.Controls.Add(Me.grpFDartStyle)
        Me.tabDarts.Controls.Add(Me.GroupControl10)
        Me.tabDarts.Controls.Add(Me.GroupControl37)
        Me.tabDarts.Controls.Add(Me.GroupControl35)
        Me.tabDarts.Controls.Add(Me.GroupControl36)
        Me.tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Size = New System.Drawing.Size(846, 706)
        Me.tabDarts.Text = "Darts"
        '
        'grpBTorsoDarts
        '
        Me.grpBTorsoDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBTorsoDarts.Appearance.Options.UseBackColor = True
        Me.grpBTorsoDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBTorsoDarts.AppearanceCaption.Options.UseFont = True
        Me.grpBTorsoDarts.Controls.Add(Me.XtraScrollableControl17)
        Me.grpBTorsoDarts.Location = New System.Drawing.Point(430, 144)
        Me.grpBTorsoDarts.Name = "grpBTorsoDarts"
        Me.grpBTorsoDarts.Size = New System.Drawing.Size(158, 107)
        Me.grpBTorsoDarts.TabIndex = 370
        Me.grpBTorsoDarts.Text = "Back Torso Darts"
        Me.grpBTorsoDarts.Visible = False
        '
        'XtraScrollableControl17
        '
        Me.XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl17.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl17.Controls.Add(Me.optBTorsoDarts1)
        Me.XtraScrollableControl17.Controls.Add(Me.optBTorsoDarts0)
        Me.XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl17.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl17.Name = "XtraScrollableControl17"
        Me.XtraScrollableControl17.Size = New System.Drawing.Size(154, 82)
        Me.XtraScrollableControl17.TabIndex = 0
        '
        'optBTorsoDarts1
        '
        Me.optBTorsoDarts1.EditValue = True
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(17, 45)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts1.TabIndex = 1
        Me.optBTorsoDarts1.Tag = "1"
        '
        'optBTorsoDarts0
        '
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(17, 13)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts0.TabIndex = 0
        Me.optBTorsoDarts0.TabStop = False
        Me.optBTorsoDarts0.Tag = "0"
        '
        'grpFTorsoDarts
        '
        Me.grpFTorsoDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpFTorsoDarts.Appearance.Options.UseBackColor = True
        Me.grpFTorsoDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFTorsoDarts.AppearanceCaption.Options.UseFont = True
        Me.grpFTorsoDarts.Controls.Add(Me.XtraScrollableControl16)
        Me.grpFTorsoDarts.Location = New System.Drawing.Point(430, 17)
        Me.grpFTorsoDarts.Name = "grpFTorsoDarts"
        Me.grpFTorsoDarts.Size = New System.Drawing.Size(158, 107)
        Me.grpFTorsoDarts.TabIndex = 369
        Me.grpFTorsoDarts.Text = "Front Torso Darts"
        Me.grpFTorsoDarts.Visible = False
        '
        'XtraScrollableControl16
        '
        Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl16.Controls.Add(Me.optFTorsoDarts1)
        Me.XtraScrollableControl16.Controls.Add(Me.optFTorsoDarts0)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(154, 82)
        Me.XtraScrollableControl16.TabIndex = 0
        '
        'optFTorsoDarts1
        '
        Me.optFTorsoDarts1.EditValue = True
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(17, 44)
        Me.optFTorsoDarts1.Name = "optFTorsoDarts1"
        Me.optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optFTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts1.TabIndex = 1
        Me.optFTorsoDarts1.Tag = "1"
        '
        'optFTorsoDarts0
        '
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(17, 13)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts0.TabIndex = 0
        Me.optFTorsoDarts0.TabStop = False
        Me.optFTorsoDarts0.Tag = "0"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.lstBackDarts)
        Me.GroupControl3.Location = New System.Drawing.Point(24, 276)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(170, 156)
        Me.GroupControl3.TabIndex = 368
        Me.GroupControl3.Text = "Back Darts"
        '
        'lstBackDarts
        '
        Me.lstBackDarts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBackDarts.Appearance.Options.UseFont = True
        Me.lstBackDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBackDarts.ImageList = Me.imgStyles
        Me.lstBackDarts.Location = New System.Drawing.Point(2, 23)
        Me.lstBackDarts.Name = "lstBackDarts"
        Me.lstBackDarts.Size = New System.Drawing.Size(166, 131)
        Me.lstBackDarts.TabIndex = 361
        '
        'grpFDartStyle
        '
        Me.grpFDartStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpFDartStyle.Appearance.Options.UseBackColor = True
        Me.grpFDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFDartStyle.AppearanceCaption.Options.UseFont = True
        Me.grpFDartStyle.Controls.Add(Me.optFTorsoDarts2)
        Me.grpFDartStyle.Controls.Add(Me.optFTorsoDarts4)
        Me.grpFDartStyle.Controls.Add(Me.cmbBTorsoDartPos)
        Me.grpFDartStyle.Controls.Add(Me.cmbShoulderDartPos)
        Me.grpFDartStyle.Controls.Add(Me.optFDartStyle2)
        Me.grpFDartStyle.Controls.Add(Me.cmbBLDartLength)
        Me.grpFDartStyle.Controls.Add(Me.optBTorsoDarts2)
        Me.grpFDartStyle.Controls.Add(Me.optFTorsoDarts3)
        Me.grpFDartStyle.Controls.Add(Me.cmbBUDartLength)
        Me.grpFDartStyle.Controls.Add(Me.optBDartStyle2)
        Me.grpFDartStyle.Controls.Add(Me.optBDartStyle0)
        Me.grpFDartStyle.Controls.Add(Me.cmbFLDartLength)
        Me.grpFDartStyle.Controls.Add(Me.optFDartStyle1)
        Me.grpFDartStyle.Controls.Add(Me.optBTorsoDarts4)
        Me.grpFDartStyle.Controls.Add(Me.optBDartStyle1)
        Me.grpFDartStyle.Controls.Add(Me.optFDartStyle0)
        Me.grpFDartStyle.Controls.Add(Me.optBTorsoDarts3)
        Me.grpFDartStyle.Location = New System.Drawing.Point(544, 403)
        Me.grpFDartStyle.Name = "grpFDartStyle"
        Me.grpFDartStyle.Size = New System.Drawing.Size(246, 196)
        Me.grpFDartStyle.TabIndex = 65
        Me.grpFDartStyle.Visible = False
        '
        'optFTorsoDarts2
        '
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(90, 104)
        Me.optFTorsoDarts2.Name = "optFTorsoDarts2"
        Me.optFTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optFTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts2.TabIndex = 2
        Me.optFTorsoDarts2.TabStop = False
        Me.optFTorsoDarts2.Tag = "2"
        Me.optFTorsoDarts2.Visible = False
        '
        'optFTorsoDarts4
        '
        Me.optFTorsoDarts4.Location = New System.Drawing.Point(90, 154)
        Me.optFTorsoDarts4.Name = "optFTorsoDarts4"
        Me.optFTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optFTorsoDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts4.TabIndex = 1
        Me.optFTorsoDarts4.TabStop = False
        Me.optFTorsoDarts4.Tag = "4"
        Me.optFTorsoDarts4.Visible = False
        '
        'cmbBTorsoDartPos
        '
        Me.cmbBTorsoDartPos.Location = New System.Drawing.Point(172, 105)
        Me.cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        Me.cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
        Me.cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbBTorsoDartPos.Size = New System.Drawing.Size(63, 22)
        Me.cmbBTorsoDartPos.TabIndex = 42
        Me.cmbBTorsoDartPos.Visible = False
        '
        'cmbShoulderDartPos
        '
        Me.cmbShoulderDartPos.Location = New System.Drawing.Point(170, 133)
        Me.cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        Me.cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbShoulderDartPos.Size = New System.Drawing.Size(63, 22)
        Me.cmbShoulderDartPos.TabIndex = 40
        Me.cmbShoulderDartPos.Visible = False
        '
        'optFDartStyle2
        '
        Me.optFDartStyle2.Location = New System.Drawing.Point(8, 152)
        Me.optFDartStyle2.Name = "optFDartStyle2"
        Me.optFDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle2.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle2.Properties.Caption = "Gathers"
        Me.optFDartStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDartStyle2.Properties.RadioGroupIndex = 1
        Me.optFDartStyle2.Size = New System.Drawing.Size(71, 20)
        Me.optFDartStyle2.TabIndex = 5
        Me.optFDartStyle2.TabStop = False
        Me.optFDartStyle2.Tag = "2"
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Location = New System.Drawing.Point(172, 77)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbBLDartLength.TabIndex = 32
        Me.cmbBLDartLength.Visible = False
        '
        'optBTorsoDarts2
        '
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(90, 26)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optBTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts2.TabIndex = 2
        Me.optBTorsoDarts2.TabStop = False
        Me.optBTorsoDarts2.Tag = "2"
        Me.optBTorsoDarts2.Visible = False
        '
        'optFTorsoDarts3
        '
        Me.optFTorsoDarts3.Location = New System.Drawing.Point(90, 129)
        Me.optFTorsoDarts3.Name = "optFTorsoDarts3"
        Me.optFTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optFTorsoDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts3.TabIndex = 1
        Me.optFTorsoDarts3.TabStop = False
        Me.optFTorsoDarts3.Tag = "3"
        Me.optFTorsoDarts3.Visible = False
        '
        'cmbBUDartLength
        '
        Me.cmbBUDartLength.Location = New System.Drawing.Point(172, 51)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbBUDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbBUDartLength.TabIndex = 31
        Me.cmbBUDartLength.Visible = False
        '
        'optBDartStyle2
        '
        Me.optBDartStyle2.Location = New System.Drawing.Point(5, 76)
        Me.optBDartStyle2.Name = "optBDartStyle2"
        Me.optBDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle2.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle2.Properties.Caption = "Gathers"
        Me.optBDartStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDartStyle2.Properties.RadioGroupIndex = 1
        Me.optBDartStyle2.Size = New System.Drawing.Size(75, 20)
        Me.optBDartStyle2.TabIndex = 5
        Me.optBDartStyle2.TabStop = False
        Me.optBDartStyle2.Tag = "2"
        '
        'optBDartStyle0
        '
        Me.optBDartStyle0.EditValue = True
        Me.optBDartStyle0.Location = New System.Drawing.Point(5, 26)
        Me.optBDartStyle0.Name = "optBDartStyle0"
        Me.optBDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle0.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle0.Properties.Caption = "Straight"
        Me.optBDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDartStyle0.Properties.RadioGroupIndex = 1
        Me.optBDartStyle0.Size = New System.Drawing.Size(79, 20)
        Me.optBDartStyle0.TabIndex = 3
        Me.optBDartStyle0.Tag = "0"
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Location = New System.Drawing.Point(172, 26)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbFLDartLength.TabIndex = 30
        Me.cmbFLDartLength.Visible = False
        '
        'optFDartStyle1
        '
        Me.optFDartStyle1.Location = New System.Drawing.Point(9, 127)
        Me.optFDartStyle1.Name = "optFDartStyle1"
        Me.optFDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle1.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle1.Properties.Caption = "Curved"
        Me.optFDartStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDartStyle1.Properties.RadioGroupIndex = 1
        Me.optFDartStyle1.Size = New System.Drawing.Size(71, 20)
        Me.optFDartStyle1.TabIndex = 4
        Me.optFDartStyle1.TabStop = False
        Me.optFDartStyle1.Tag = "1"
        '
        'optBTorsoDarts4
        '
        Me.optBTorsoDarts4.Location = New System.Drawing.Point(90, 78)
        Me.optBTorsoDarts4.Name = "optBTorsoDarts4"
        Me.optBTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optBTorsoDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts4.TabIndex = 1
        Me.optBTorsoDarts4.TabStop = False
        Me.optBTorsoDarts4.Tag = "4"
        Me.optBTorsoDarts4.Visible = False
        '
        'optBDartStyle1
        '
        Me.optBDartStyle1.Location = New System.Drawing.Point(4, 51)
        Me.optBDartStyle1.Name = "optBDartStyle1"
        Me.optBDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle1.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle1.Properties.Caption = "Curved"
        Me.optBDartStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBDartStyle1.Properties.RadioGroupIndex = 1
        Me.optBDartStyle1.Size = New System.Drawing.Size(79, 20)
        Me.optBDartStyle1.TabIndex = 4
        Me.optBDartStyle1.TabStop = False
        Me.optBDartStyle1.Tag = "1"
        '
        'optFDartStyle0
        '
        Me.optFDartStyle0.EditValue = True
        Me.optFDartStyle0.Location = New System.Drawing.Point(9, 102)
        Me.optFDartStyle0.Name = "optFDartStyle0"
        Me.optFDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle0.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle0.Properties.Caption = "Straight"
        Me.optFDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDartStyle0.Properties.RadioGroupIndex = 1
        Me.optFDartStyle0.Size = New System.Drawing.Size(71, 20)
        Me.optFDartStyle0.TabIndex = 3
        Me.optFDartStyle0.Tag = "0"
        '
        'optBTorsoDarts3
        '
        Me.optBTorsoDarts3.Location = New System.Drawing.Point(90, 53)
        Me.optBTorsoDarts3.Name = "optBTorsoDarts3"
        Me.optBTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optBTorsoDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts3.TabIndex = 1
        Me.optBTorsoDarts3.TabStop = False
        Me.optBTorsoDarts3.Tag = "3"
        Me.optBTorsoDarts3.Visible = False
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl10.Appearance.Options.UseFont = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.lstFrontDarts)
        Me.GroupControl10.Location = New System.Drawing.Point(24, 17)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(170, 245)
        Me.GroupControl10.TabIndex = 367
        Me.GroupControl10.Text = "Front Darts"
        '
        'lstFrontDarts
        '
        Me.lstFrontDarts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFrontDarts.Appearance.Options.UseFont = True
        Me.lstFrontDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFrontDarts.ImageList = Me.imgStyles
        Me.lstFrontDarts.Location = New System.Drawing.Point(2, 23)
        Me.lstFrontDarts.Name = "lstFrontDarts"
        Me.lstFrontDarts.Size = New System.Drawing.Size(166, 220)
        Me.lstFrontDarts.TabIndex = 361
        '
        'GroupControl37
        '
        Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl37.Appearance.Options.UseBackColor = True
        Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl37.AppearanceCaption.Options.UseFont = True
        Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        Me.GroupControl37.Location = New System.Drawing.Point(212, 144)
        Me.GroupControl37.Name = "GroupControl37"
        Me.GroupControl37.Size = New System.Drawing.Size(200, 107)
        Me.GroupControl37.TabIndex = 63
        Me.GroupControl37.Text = "Dart Position"
        '
        'XtraScrollableControl36
        '
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmbDartPtHorz)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbDartPtVert)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl49)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl50)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(196, 82)
        Me.XtraScrollableControl36.TabIndex = 0
        '
        'cmbDartPtHorz
        '
        Me.cmbDartPtHorz.Location = New System.Drawing.Point(121, 40)
        Me.cmbDartPtHorz.Name = "cmbDartPtHorz"
        Me.cmbDartPtHorz.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartPtHorz.Properties.Appearance.Options.UseFont = True
        Me.cmbDartPtHorz.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartPtHorz.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartPtHorz.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartPtHorz.Properties.DropDownRows = 15
        Me.cmbDartPtHorz.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartPtHorz.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDartPtHorz.Size = New System.Drawing.Size(63, 22)
        Me.cmbDartPtHorz.TabIndex = 35
        '
        'cmbDartPtVert
        '
        Me.cmbDartPtVert.Location = New System.Drawing.Point(121, 9)
        Me.cmbDartPtVert.Name = "cmbDartPtVert"
        Me.cmbDartPtVert.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartPtVert.Properties.Appearance.Options.UseFont = True
        Me.cmbDartPtVert.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartPtVert.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartPtVert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartPtVert.Properties.DropDownRows = 15
        Me.cmbDartPtVert.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartPtVert.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDartPtVert.Size = New System.Drawing.Size(63, 22)
        Me.cmbDartPtVert.TabIndex = 34
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(17, 43)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl49.TabIndex = 29
        Me.LabelControl49.Text = "Dart Pt Horz:"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(17, 12)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl50.TabIndex = 28
        Me.LabelControl50.Text = "Dart Pt Vert:"
        '
        'GroupControl35
        '
        Me.GroupControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl35.Appearance.Options.UseBackColor = True
        Me.GroupControl35.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl35.AppearanceCaption.Options.UseFont = True
        Me.GroupControl35.Controls.Add(Me.XtraScrollableControl34)
        Me.GroupControl35.Location = New System.Drawing.Point(210, 17)
        Me.GroupControl35.Name = "GroupControl35"
        Me.GroupControl35.Size = New System.Drawing.Size(202, 107)
        Me.GroupControl35.TabIndex = 62
        Me.GroupControl35.Text = "Dart Size"
        '
        'XtraScrollableControl34
        '
        Me.XtraScrollableControl34.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl34.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl34.Controls.Add(Me.cmbBustCupAdj)
        Me.XtraScrollableControl34.Controls.Add(Me.cmbDartOverride)
        Me.XtraScrollableControl34.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl34.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl34.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl34.Name = "XtraScrollableControl34"
        Me.XtraScrollableControl34.Size = New System.Drawing.Size(198, 82)
    End Sub

End Class
