Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        optInsetPleats2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optInsetPleats2.Properties.Appearance.Options.UseFont = True
        optInsetPleats2.Properties.Caption = "Back Panel"
        optInsetPleats2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optInsetPleats2.Properties.RadioGroupIndex = 1
        optInsetPleats2.Size = New Size(96, 20)
        optInsetPleats2.TabIndex = 2
        optInsetPleats2.TabStop = False
        optInsetPleats2.Tag = "2"
        optInsetPleats1.EditValue = True
        optInsetPleats1.Enabled = False
        optInsetPleats1.Location = New Point(7, 8)
        optInsetPleats1.Name = "optInsetPleats1"
        optInsetPleats1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optInsetPleats1.Properties.Appearance.Options.UseFont = True
        optInsetPleats1.Properties.Caption = "Side Panel"
        optInsetPleats1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optInsetPleats1.Properties.RadioGroupIndex = 1
        optInsetPleats1.Size = New Size(96, 20)
        optInsetPleats1.TabIndex = 1
        optInsetPleats1.Tag = "1"
        GroupControl5.Appearance.BackColor = Color.White
        GroupControl5.Appearance.Options.UseBackColor = True
        GroupControl5.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl5.AppearanceCaption.Options.UseFont = True
        GroupControl5.Controls.Add(XtraScrollableControl49)
        GroupControl5.Location = New Point(580, 114)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New Size(128, 118)
        GroupControl5.TabIndex = 36
        GroupControl5.Text = "Num Tiers"
        XtraScrollableControl49.Appearance.BackColor = Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(optTiers3)
        XtraScrollableControl49.Controls.Add(optTiers2)
        XtraScrollableControl49.Controls.Add(optTiers1)
        XtraScrollableControl49.Dock = DockStyle.Fill
        XtraScrollableControl49.Location = New Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New Size(124, 93)
        XtraScrollableControl49.TabIndex = 0
        optTiers3.Enabled = False
        optTiers3.Location = New Point(8, 57)
        optTiers3.Name = "optTiers3"
        optTiers3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optTiers3.Properties.Appearance.Options.UseFont = True
        optTiers3.Properties.Caption = "5 Tiers"
        optTiers3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTiers3.Properties.RadioGroupIndex = 1
        optTiers3.Size = New Size(83, 20)
        optTiers3.TabIndex = 6
        optTiers3.TabStop = False
        optTiers3.Tag = "3"
        optTiers2.Enabled = False
        optTiers2.Location = New Point(8, 32)
        optTiers2.Name = "optTiers2"
        optTiers2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optTiers2.Properties.Appearance.Options.UseFont = True
        optTiers2.Properties.Caption = "4 Tiers"
        optTiers2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTiers2.Properties.RadioGroupIndex = 1
        optTiers2.Size = New Size(83, 20)
        optTiers2.TabIndex = 2
        optTiers2.TabStop = False
        optTiers2.Tag = "2"
        optTiers1.EditValue = True
        optTiers1.Enabled = False
        optTiers1.Location = New Point(8, 7)
        optTiers1.Name = "optTiers1"
        optTiers1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optTiers1.Properties.Appearance.Options.UseFont = True
        optTiers1.Properties.Caption = "3 Tiers"
        optTiers1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optTiers1.Properties.RadioGroupIndex = 1
        optTiers1.Size = New Size(83, 20)
        optTiers1.TabIndex = 1
        optTiers1.Tag = "1"
        GroupControl4.Appearance.BackColor = Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(XtraScrollableControl50)
        GroupControl4.Location = New Point(580, 13)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New Size(128, 85)
        GroupControl4.TabIndex = 35
        GroupControl4.Text = "Num Gores"
        XtraScrollableControl50.Appearance.BackColor = Color.White
        XtraScrollableControl50.Appearance.Options.UseBackColor = True
        XtraScrollableControl50.Controls.Add(optGores2)
        XtraScrollableControl50.Controls.Add(optGores1)
        XtraScrollableControl50.Dock = DockStyle.Fill
        XtraScrollableControl50.Location = New Point(2, 23)
        XtraScrollableControl50.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl50.Name = "XtraScrollableControl50"
        XtraScrollableControl50.Size = New Size(124, 60)
        XtraScrollableControl50.TabIndex = 0
        optGores2.Enabled = False
        optGores2.Location = New Point(8, 32)
        optGores2.Name = "optGores2"
        optGores2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optGores2.Properties.Appearance.Options.UseFont = True
        optGores2.Properties.Caption = "10 Gores"
        optGores2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGores2.Properties.RadioGroupIndex = 1
        optGores2.Size = New Size(83, 20)
        optGores2.TabIndex = 2
        optGores2.TabStop = False
        optGores2.Tag = "2"
        optGores1.EditValue = True
        optGores1.Enabled = False
        optGores1.Location = New Point(8, 4)
        optGores1.Name = "optGores1"
        optGores1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optGores1.Properties.Appearance.Options.UseFont = True
        optGores1.Properties.Caption = "6 Gores"
        optGores1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGores1.Properties.RadioGroupIndex = 1
        optGores1.Size = New Size(83, 20)
        optGores1.TabIndex = 1
        optGores1.Tag = "1"
        GroupControl12.Appearance.BackColor = Color.White
        GroupControl12.Appearance.Options.UseBackColor = True
        GroupControl12.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl12.AppearanceCaption.Options.UseFont = True
        GroupControl12.Controls.Add(XtraScrollableControl59)
        GroupControl12.Location = New Point(298, 13)
        GroupControl12.Name = "GroupControl12"
        GroupControl12.Size = New Size(112, 162)
        GroupControl12.TabIndex = 34
        GroupControl12.Text = "Skirt Length"
        XtraScrollableControl59.Appearance.BackColor = Color.White
        XtraScrollableControl59.Appearance.Options.UseBackColor = True
        XtraScrollableControl59.Controls.Add(optSkirtLength5)
        XtraScrollableControl59.Controls.Add(optSkirtLength4)
        XtraScrollableControl59.Controls.Add(optSkirtLength3)
        XtraScrollableControl59.Controls.Add(optSkirtLength2)
        XtraScrollableControl59.Controls.Add(optSkirtLength1)
        XtraScrollableControl59.Dock = DockStyle.Fill
        XtraScrollableControl59.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl59.Location = New Point(2, 23)
        XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl59.Name = "XtraScrollableControl59"
        XtraScrollableControl59.Size = New Size(108, 137)
        XtraScrollableControl59.TabIndex = 0
        optSkirtLength5.Location = New Point(13, 106)
        optSkirtLength5.Name = "optSkirtLength5"
        optSkirtLength5.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength5.Properties.Appearance.Options.UseFont = True
        optSkirtLength5.Properties.Caption = "Floor"
        optSkirtLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength5.Properties.RadioGroupIndex = 1
        optSkirtLength5.Size = New Size(80, 20)
        optSkirtLength5.TabIndex = 4
        optSkirtLength5.TabStop = False
        optSkirtLength5.Tag = "5"
        optSkirtLength4.Location = New Point(13, 81)
        optSkirtLength4.Name = "optSkirtLength4"
        optSkirtLength4.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength4.Properties.Appearance.Options.UseFont = True
        optSkirtLength4.Properties.Caption = "Maxi"
        optSkirtLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength4.Properties.RadioGroupIndex = 1
        optSkirtLength4.Size = New Size(80, 20)
        optSkirtLength4.TabIndex = 3
        optSkirtLength4.TabStop = False
        optSkirtLength4.Tag = "4"
        optSkirtLength3.Location = New Point(13, 56)
        optSkirtLength3.Name = "optSkirtLength3"
        optSkirtLength3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength3.Properties.Appearance.Options.UseFont = True
        optSkirtLength3.Properties.Caption = "Midi"
        optSkirtLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength3.Properties.RadioGroupIndex = 1
        optSkirtLength3.Size = New Size(80, 20)
        optSkirtLength3.TabIndex = 2
        optSkirtLength3.TabStop = False
        optSkirtLength3.Tag = "3"
        optSkirtLength2.Location = New Point(13, 31)
        optSkirtLength2.Name = "optSkirtLength2"
        optSkirtLength2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength2.Properties.Appearance.Options.UseFont = True
        optSkirtLength2.Properties.Caption = "Knee"
        optSkirtLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength2.Properties.RadioGroupIndex = 1
        optSkirtLength2.Size = New Size(80, 20)
        optSkirtLength2.TabIndex = 1
        optSkirtLength2.TabStop = False
        optSkirtLength2.Tag = "2"
        optSkirtLength1.EditValue = True
        optSkirtLength1.Location = New Point(13, 6)
        optSkirtLength1.Name = "optSkirtLength1"
        optSkirtLength1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtLength1.Properties.Appearance.Options.UseFont = True
        optSkirtLength1.Properties.Caption = "Mini"
        optSkirtLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtLength1.Properties.RadioGroupIndex = 1
        optSkirtLength1.Size = New Size(80, 20)
        optSkirtLength1.TabIndex = 0
        optSkirtLength1.Tag = "1"
        GroupControl2.Appearance.BackColor = Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl51)
        GroupControl2.Location = New Point(425, 13)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New Size(142, 221)
        GroupControl2.TabIndex = 33
        GroupControl2.Text = "Yoke Skirt"
        XtraScrollableControl51.Appearance.BackColor = Color.White
        XtraScrollableControl51.Appearance.Options.UseBackColor = True
        XtraScrollableControl51.Controls.Add(optSkirtYoke7)
        XtraScrollableControl51.Controls.Add(optSkirtYoke6)
        XtraScrollableControl51.Controls.Add(optSkirtYoke5)
        XtraScrollableControl51.Controls.Add(optSkirtYoke4)
        XtraScrollableControl51.Controls.Add(optSkirtYoke3)
        XtraScrollableControl51.Controls.Add(optSkirtYoke2)
        XtraScrollableControl51.Controls.Add(optSkirtYoke1)
        XtraScrollableControl51.Dock = DockStyle.Fill
        XtraScrollableControl51.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl51.Location = New Point(2, 23)
        XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl51.Name = "XtraScrollableControl51"
        XtraScrollableControl51.Size = New Size(138, 196)
        XtraScrollableControl51.TabIndex = 0
        optSkirtYoke7.Enabled = False
        optSkirtYoke7.Location = New Point(7, 157)
        optSkirtYoke7.Name = "optSkirtYoke7"
        optSkirtYoke7.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke7.Properties.Appearance.Options.UseFont = True
        optSkirtYoke7.Properties.Caption = "Circle"
        optSkirtYoke7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke7.Properties.RadioGroupIndex = 1
        optSkirtYoke7.Size = New Size(125, 20)
        optSkirtYoke7.TabIndex = 9
        optSkirtYoke7.TabStop = False
        optSkirtYoke7.Tag = "7"
        optSkirtYoke6.Enabled = False
        optSkirtYoke6.Location = New Point(8, 132)
        optSkirtYoke6.Name = "optSkirtYoke6"
        optSkirtYoke6.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke6.Properties.Appearance.Options.UseFont = True
        optSkirtYoke6.Properties.Caption = "Draped"
        optSkirtYoke6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke6.Properties.RadioGroupIndex = 1
        optSkirtYoke6.Size = New Size(125, 20)
        optSkirtYoke6.TabIndex = 9
        optSkirtYoke6.TabStop = False
        optSkirtYoke6.Tag = "6"
        optSkirtYoke5.Enabled = False
        optSkirtYoke5.Location = New Point(8, 107)
        optSkirtYoke5.Name = "optSkirtYoke5"
        optSkirtYoke5.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke5.Properties.Appearance.Options.UseFont = True
        optSkirtYoke5.Properties.Caption = "Handkerchief"
        optSkirtYoke5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke5.Properties.RadioGroupIndex = 1
        optSkirtYoke5.Size = New Size(125, 20)
        optSkirtYoke5.TabIndex = 8
        optSkirtYoke5.TabStop = False
        optSkirtYoke5.Tag = "5"
        optSkirtYoke4.Enabled = False
        optSkirtYoke4.Location = New Point(8, 82)
        optSkirtYoke4.Name = "optSkirtYoke4"
        optSkirtYoke4.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke4.Properties.Appearance.Options.UseFont = True
        optSkirtYoke4.Properties.Caption = "Pleated"
        optSkirtYoke4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke4.Properties.RadioGroupIndex = 1
        optSkirtYoke4.Size = New Size(125, 20)
        optSkirtYoke4.TabIndex = 7
        optSkirtYoke4.TabStop = False
        optSkirtYoke4.Tag = "4"
        optSkirtYoke3.Enabled = False
        optSkirtYoke3.Location = New Point(8, 57)
        optSkirtYoke3.Name = "optSkirtYoke3"
        optSkirtYoke3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke3.Properties.Appearance.Options.UseFont = True
        optSkirtYoke3.Properties.Caption = "Gored"
        optSkirtYoke3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke3.Properties.RadioGroupIndex = 1
        optSkirtYoke3.Size = New Size(125, 20)
        optSkirtYoke3.TabIndex = 6
        optSkirtYoke3.TabStop = False
        optSkirtYoke3.Tag = "3"
        optSkirtYoke2.Enabled = False
        optSkirtYoke2.Location = New Point(8, 32)
        optSkirtYoke2.Name = "optSkirtYoke2"
        optSkirtYoke2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke2.Properties.Appearance.Options.UseFont = True
        optSkirtYoke2.Properties.Caption = "Gathered"
        optSkirtYoke2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke2.Properties.RadioGroupIndex = 1
        optSkirtYoke2.Size = New Size(125, 20)
        optSkirtYoke2.TabIndex = 2
        optSkirtYoke2.TabStop = False
        optSkirtYoke2.Tag = "2"
        optSkirtYoke1.EditValue = True
        optSkirtYoke1.Enabled = False
        optSkirtYoke1.Location = New Point(8, 7)
        optSkirtYoke1.Name = "optSkirtYoke1"
        optSkirtYoke1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optSkirtYoke1.Properties.Appearance.Options.UseFont = True
        optSkirtYoke1.Properties.Caption = "Straight"
        optSkirtYoke1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSkirtYoke1.Properties.RadioGroupIndex = 1
        optSkirtYoke1.Size = New Size(125, 20)
        optSkirtYoke1.TabIndex = 1
        optSkirtYoke1.Tag = "1"
        grpHemSweep.Appearance.BackColor = Color.White
        grpHemSweep.Appearance.Options.UseBackColor = True
        grpHemSweep.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        grpHemSweep.AppearanceCaption.Options.UseFont = True
        grpHemSweep.Controls.Add(XtraScrollableControl13)
        grpHemSweep.Location = New Point(167, 359)
        grpHemSweep.Name = "grpHemSweep"
        grpHemSweep.Size = New Size(119, 111)
        grpHemSweep.TabIndex = 12
        grpHemSweep.Text = "Hem Sweep"
        XtraScrollableControl13.Appearance.BackColor = Color.White
        XtraScrollableControl13.Appearance.Options.UseBackColor = True
        XtraScrollableControl13.Controls.Add(optHemSweep3)
        XtraScrollableControl13.Controls.Add(optHemSweep2)
        XtraScrollableControl13.Controls.Add(optHemSweep1)
        XtraScrollableControl13.Dock = DockStyle.Fill
        XtraScrollableControl13.Location = New Point(2, 23)
        XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl13.Name = "XtraScrollableControl13"
        XtraScrollableControl13.Size = New Size(115, 86)
        XtraScrollableControl13.TabIndex = 0
        optHemSweep3.Location = New Point(12, 53)
        optHemSweep3.Name = "optHemSweep3"
        optHemSweep3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optHemSweep3.Properties.Appearance.Options.UseFont = True
        optHemSweep3.Properties.Caption = "Tapered"
        optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemSweep3.Properties.RadioGroupIndex = 1
        optHemSweep3.Size = New Size(79, 20)
        optHemSweep3.TabIndex = 2
        optHemSweep3.TabStop = False
        optHemSweep3.Tag = "3"
        optHemSweep2.Location = New Point(12, 28)
        optHemSweep2.Name = "optHemSweep2"
        optHemSweep2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optHemSweep2.Properties.Appearance.Options.UseFont = True
        optHemSweep2.Properties.Caption = "Flared"
        optHemSweep2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemSweep2.Properties.RadioGroupIndex = 1
        optHemSweep2.Size = New Size(79, 20)
        optHemSweep2.TabIndex = 1
        optHemSweep2.TabStop = False
        optHemSweep2.Tag = "2"
        optHemSweep1.EditValue = True
        optHemSweep1.Location = New Point(12, 3)
        optHemSweep1.Name = "optHemSweep1"
        optHemSweep1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optHemSweep1.Properties.Appearance.Options.UseFont = True
        optHemSweep1.Properties.Caption = "Straight"
        optHemSweep1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemSweep1.Properties.RadioGroupIndex = 1
        optHemSweep1.Size = New Size(79, 20)
        optHemSweep1.TabIndex = 0
        optHemSweep1.Tag = "1"
        tabDetails.AutoScroll = True
        tabDetails.Controls.Add(optHemShape8)
        tabDetails.Controls.Add(grpPleats)
        tabDetails.Controls.Add(GroupControl38)
        tabDetails.Controls.Add(GroupControl41)
        tabDetails.Controls.Add(GroupControl40)
        tabDetails.Controls.Add(GroupControl39)
        tabDetails.Controls.Add(GroupControl13)
        tabDetails.Controls.Add(GroupControl28)
        tabDetails.Controls.Add(GroupControl29)
        tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), Image)
        tabDetails.Name = "tabDetails"
        tabDetails.Size = New Size(945, 706)
        tabDetails.Text = "Details"
        optHemShape8.Location = New Point(328, 486)
        optHemShape8.Name = "optHemShape8"
        optHemShape8.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optHemShape8.Properties.Appearance.Options.UseFont = True
        optHemShape8.Properties.Caption = "Fish Tail"
        optHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape8.Properties.RadioGroupIndex = 1
        optHemShape8.Size = New Size(120, 20)
        optHemShape8.TabIndex = 57
        optHemShape8.TabStop = False
        optHemShape8.Tag = "8"
        optHemShape8.Visible = False
        grpPleats.Appearance.BackColor = Color.White
        grpPleats.Appearance.Options.UseBackColor = True
        grpPleats.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        grpPleats.AppearanceCaption.Options.UseFont = True
        grpPleats.Controls.Add(XtraScrollableControl76)
        grpPleats.Location = New Point(321, 304)
        grpPleats.Name = "grpPleats"
        grpPleats.Size = New Size(239, 166)
        grpPleats.TabIndex = 56
        grpPleats.Text = "Pleats/Plackets"
        XtraScrollableControl76.Appearance.BackColor = Color.White
        XtraScrollableControl76.Appearance.Options.UseBackColor = True
        XtraScrollableControl76.Controls.Add(LabelControl129)
        XtraScrollableControl76.Controls.Add(chkShoulderPlacket)
        XtraScrollableControl76.Controls.Add(chkCbBoxPleat)
        XtraScrollableControl76.Controls.Add(chkSFPleat)
        XtraScrollableControl76.Controls.Add(chkCfBoxPleat)
        XtraScrollableControl76.Dock = DockStyle.Fill
        XtraScrollableControl76.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl76.Location = New Point(2, 23)
        XtraScrollableControl76.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl76.Name = "XtraScrollableControl76"
        XtraScrollableControl76.Size = New Size(235, 141)
        XtraScrollableControl76.TabIndex = 0
        LabelControl129.Appearance.BackColor = Color.Gainsboro
        LabelControl129.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl129.Appearance.Options.UseBackColor = True
        LabelControl129.Appearance.Options.UseFont = True
        LabelControl129.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl129.Location = New Point(21, 96)
        LabelControl129.Name = "LabelControl129"
        LabelControl129.Size = New Size(120, 2)
        LabelControl129.TabIndex = 20
        chkShoulderPlacket.Location = New Point(13, 107)
        chkShoulderPlacket.Name = "chkShoulderPlacket"
        chkShoulderPlacket.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        chkShoulderPlacket.Size = New Size(159, 20)
        chkShoulderPlacket.TabIndex = 19
        chkCbBoxPleat.Location = New Point(13, 39)
        chkCbBoxPleat.Name = "chkCbBoxPleat"
        chkCbBoxPleat.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkCbBoxPleat.Properties.Appearance.Options.UseFont = True
        chkCbBoxPleat.Properties.Caption = "Center Back Pleat"
        chkCbBoxPleat.Size = New Size(159, 20)
        chkCbBoxPleat.TabIndex = 1
        chkSFPleat.Location = New Point(13, 64)
        chkSFPleat.Name = "chkSFPleat"
        chkSFPleat.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkSFPleat.Properties.Appearance.Options.UseFont = True
        chkSFPleat.Properties.Caption = "Sideseam Pleat"
        chkSFPleat.Size = New Size(159, 20)
        chkSFPleat.TabIndex = 0
        chkCfBoxPleat.Enabled = False
        chkCfBoxPleat.Location = New Point(13, 14)
        chkCfBoxPleat.Name = "chkCfBoxPleat"
        chkCfBoxPleat.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkCfBoxPleat.Properties.Appearance.Options.UseFont = True
        chkCfBoxPleat.Properties.Caption = "Center Front Pleat"
        chkCfBoxPleat.Size = New Size(159, 20)
        chkCfBoxPleat.TabIndex = 0
        GroupControl38.Appearance.BackColor = Color.White
        GroupControl38.Appearance.Options.UseBackColor = True
        GroupControl38.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl38.AppearanceCaption.Options.UseFont = True
        GroupControl38.Controls.Add(XtraScrollableControl37)
        GroupControl38.Location = New Point(321, 15)
        GroupControl38.Name = "GroupControl38"
        GroupControl38.Size = New Size(239, 273)
        GroupControl38.TabIndex = 51
        GroupControl38.Text = "Settings"
        XtraScrollableControl37.Appearance.BackColor = Color.White
        XtraScrollableControl37.Appearance.Options.UseBackColor = True
        XtraScrollableControl37.Controls.Add(cmbPleatWidth)
        XtraScrollableControl37.Controls.Add(LabelControl51)
        XtraScrollableControl37.Controls.Add(LabelControl52)
        XtraScrollableControl37.Controls.Add(LabelControl54)
        XtraScrollableControl37.Controls.Add(cmbFHemDepth)
        XtraScrollableControl37.Controls.Add(cmbGodetWidth)
        XtraScrollableControl37.Controls.Add(cmbTrainLength)
        XtraScrollableControl37.Controls.Add(cmbGodetHeight)
        XtraScrollableControl37.Controls.Add(cmbRuffleGathers)
        XtraScrollableControl37.Controls.Add(LabelControl111)
        XtraScrollableControl37.Controls.Add(LabelControl55)
        XtraScrollableControl37.Controls.Add(LabelControl84)
        XtraScrollableControl37.Controls.Add(LabelControl91)
        XtraScrollableControl37.Controls.Add(LabelControl112)
        XtraScrollableControl37.Controls.Add(LabelControl127)
        XtraScrollableControl37.Controls.Add(cmbRuffleWidth)
        XtraScrollableControl37.Dock = DockStyle.Fill
        XtraScrollableControl37.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl37.Location = New Point(2, 23)
        XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl37.Name = "XtraScrollableControl37"
        XtraScrollableControl37.Size = New Size(235, 248)
        XtraScrollableControl37.TabIndex = 0
        cmbPleatWidth.Enabled = False
        cmbPleatWidth.Location = New Point(158, 184)
        cmbPleatWidth.Name = "cmbPleatWidth"
        cmbPleatWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        cmbPleatWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPleatWidth.Properties.DropDownRows = 15
        cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbPleatWidth.Size = New Size(63, 22)
        cmbPleatWidth.TabIndex = 113
        LabelControl51.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl51.Appearance.Options.UseFont = True
        LabelControl51.Location = New Point(13, 187)
        LabelControl51.Name = "LabelControl51"
        LabelControl51.Size = New Size(82, 16)
        LabelControl51.TabIndex = 112
        LabelControl51.Text = "Pleat Width:"
        LabelControl52.Appearance.BackColor = Color.Gainsboro
        LabelControl52.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl52.Appearance.Options.UseBackColor = True
        LabelControl52.Appearance.Options.UseFont = True
        LabelControl52.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl52.Location = New Point(13, 171)
        LabelControl52.Name = "LabelControl52"
        LabelControl52.Size = New Size(175, 2)
        LabelControl52.TabIndex = 39
        LabelControl54.Appearance.BackColor = Color.Gainsboro
        LabelControl54.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl54.Appearance.Options.UseBackColor = True
        LabelControl54.Appearance.Options.UseFont = True
        LabelControl54.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl54.Location = New Point(14, 99)
        LabelControl54.Name = "LabelControl54"
        LabelControl54.Size = New Size(175, 2)
        LabelControl54.TabIndex = 39
        cmbFHemDepth.Enabled = False
        cmbFHemDepth.Location = New Point(158, 64)
        cmbFHemDepth.Name = "cmbFHemDepth"
        cmbFHemDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        cmbFHemDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbFHemDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFHemDepth.Properties.DropDownRows = 15
        cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbFHemDepth.Size = New Size(63, 22)
        cmbFHemDepth.TabIndex = 32
        cmbGodetWidth.Enabled = False
        cmbGodetWidth.Location = New Point(158, 138)
        cmbGodetWidth.Name = "cmbGodetWidth"
        cmbGodetWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        cmbGodetWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGodetWidth.Properties.DropDownRows = 15
        cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbGodetWidth.Size = New Size(63, 22)
        cmbGodetWidth.TabIndex = 33
        cmbTrainLength.Enabled = False
        cmbTrainLength.Location = New Point(158, 210)
        cmbTrainLength.Name = "cmbTrainLength"
        cmbTrainLength.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbTrainLength.Properties.Appearance.Options.UseFont = True
        cmbTrainLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbTrainLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbTrainLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbTrainLength.Properties.DropDownRows = 15
        cmbTrainLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbTrainLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbTrainLength.Size = New Size(63, 22)
        cmbTrainLength.TabIndex = 49
        cmbGodetHeight.Enabled = False
        cmbGodetHeight.Location = New Point(158, 112)
        cmbGodetHeight.Name = "cmbGodetHeight"
        cmbGodetHeight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        cmbGodetHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbGodetHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbGodetHeight.Properties.DropDownRows = 15
    End Sub

End Class
