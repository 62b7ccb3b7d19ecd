Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(115, 20)
        Me.optYokeSeam2.TabIndex = 1
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(11, 242)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(115, 20)
        Me.optYokeStyle2.TabIndex = 6
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        Me.optYokeSeam1.EditValue = True
        Me.optYokeSeam1.Enabled = False
        Me.optYokeSeam1.Location = New System.Drawing.Point(10, 74)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam1.Properties.Caption = "Chest"
        Me.optYokeSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam1.Properties.RadioGroupIndex = 2
        Me.optYokeSeam1.Size = New System.Drawing.Size(115, 20)
        Me.optYokeSeam1.TabIndex = 0
        Me.optYokeSeam1.Tag = "1"
        Me.optYokeStyle1.EditValue = True
        Me.optYokeStyle1.Enabled = False
        Me.optYokeStyle1.Location = New System.Drawing.Point(11, 217)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle1.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle1.Properties.Caption = "Straight"
        Me.optYokeStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle1.Properties.RadioGroupIndex = 1
        Me.optYokeStyle1.Size = New System.Drawing.Size(115, 20)
        Me.optYokeStyle1.TabIndex = 2
        Me.optYokeStyle1.Tag = "1"
        Me.optHem5.Location = New System.Drawing.Point(324, 420)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Casing"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(105, 19)
        Me.optHem5.TabIndex = 2
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        Me.optHem5.Visible = False
        Me.chkSFPleat.Enabled = False
        Me.chkSFPleat.Location = New System.Drawing.Point(324, 446)
        Me.chkSFPleat.Name = "chkSFPleat"
        Me.chkSFPleat.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSFPleat.Properties.Appearance.Options.UseFont = True
        Me.chkSFPleat.Properties.Caption = "Side Vent"
        Me.chkSFPleat.Size = New System.Drawing.Size(93, 19)
        Me.chkSFPleat.TabIndex = 22
        Me.chkSFPleat.Visible = False
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.XtraScrollableControl10)
        Me.GroupControl10.Location = New System.Drawing.Point(329, 205)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(155, 71)
        Me.GroupControl10.TabIndex = 47
        Me.GroupControl10.Text = "Casing"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.chkCasing)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(151, 46)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'chkCasing
        '
        Me.chkCasing.Enabled = False
        Me.chkCasing.Location = New System.Drawing.Point(8, 13)
        Me.chkCasing.Name = "chkCasing"
        Me.chkCasing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCasing.Properties.Appearance.Options.UseFont = True
        Me.chkCasing.Properties.Caption = "Waist Casing"
        Me.chkCasing.Size = New System.Drawing.Size(110, 20)
        Me.chkCasing.TabIndex = 45
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl11)
        Me.GroupControl2.Location = New System.Drawing.Point(170, 11)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(131, 209)
        Me.GroupControl2.TabIndex = 26
        Me.GroupControl2.Text = "Peplum Style"
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl11.Controls.Add(Me.chkBeltBack)
        Me.XtraScrollableControl11.Controls.Add(Me.chkBeltFront)
        Me.XtraScrollableControl11.Controls.Add(Me.optPeplum3)
        Me.XtraScrollableControl11.Controls.Add(Me.optPeplum2)
        Me.XtraScrollableControl11.Controls.Add(Me.optPeplum1)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(127, 184)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'LabelControl98
        '
        Me.LabelControl98.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl98.Appearance.Options.UseBackColor = True
        Me.LabelControl98.Appearance.Options.UseFont = True
        Me.LabelControl98.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl98.Location = New System.Drawing.Point(17, 97)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl98.TabIndex = 24
        '
        'chkBeltBack
        '
        Me.chkBeltBack.Enabled = False
        Me.chkBeltBack.Location = New System.Drawing.Point(10, 144)
        Me.chkBeltBack.Name = "chkBeltBack"
        Me.chkBeltBack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBeltBack.Properties.Appearance.Options.UseFont = True
        Me.chkBeltBack.Properties.Caption = "Belted Back"
        Me.chkBeltBack.Size = New System.Drawing.Size(105, 20)
        Me.chkBeltBack.TabIndex = 3
        '
        'chkBeltFront
        '
        Me.chkBeltFront.Enabled = False
        Me.chkBeltFront.Location = New System.Drawing.Point(10, 114)
        Me.chkBeltFront.Name = "chkBeltFront"
        Me.chkBeltFront.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBeltFront.Properties.Appearance.Options.UseFont = True
        Me.chkBeltFront.Properties.Caption = "Belted Front"
        Me.chkBeltFront.Size = New System.Drawing.Size(105, 20)
        Me.chkBeltFront.TabIndex = 3
        '
        'optPeplum3
        '
        Me.optPeplum3.Enabled = False
        Me.optPeplum3.Location = New System.Drawing.Point(10, 63)
        Me.optPeplum3.Name = "optPeplum3"
        Me.optPeplum3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPeplum3.Properties.Appearance.Options.UseFont = True
        Me.optPeplum3.Properties.Caption = "Waistband"
        Me.optPeplum3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPeplum3.Properties.RadioGroupIndex = 1
        Me.optPeplum3.Size = New System.Drawing.Size(105, 20)
        Me.optPeplum3.TabIndex = 2
        Me.optPeplum3.TabStop = False
        Me.optPeplum3.Tag = "3"
        '
        'optPeplum2
        '
        Me.optPeplum2.Enabled = False
        Me.optPeplum2.Location = New System.Drawing.Point(10, 38)
        Me.optPeplum2.Name = "optPeplum2"
        Me.optPeplum2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPeplum2.Properties.Appearance.Options.UseFont = True
        Me.optPeplum2.Properties.Caption = "Split"
        Me.optPeplum2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPeplum2.Properties.RadioGroupIndex = 1
        Me.optPeplum2.Size = New System.Drawing.Size(105, 20)
        Me.optPeplum2.TabIndex = 1
        Me.optPeplum2.TabStop = False
        Me.optPeplum2.Tag = "2"
        '
        'optPeplum1
        '
        Me.optPeplum1.EditValue = True
        Me.optPeplum1.Enabled = False
        Me.optPeplum1.Location = New System.Drawing.Point(10, 13)
        Me.optPeplum1.Name = "optPeplum1"
        Me.optPeplum1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPeplum1.Properties.Appearance.Options.UseFont = True
        Me.optPeplum1.Properties.Caption = "Straight"
        Me.optPeplum1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPeplum1.Properties.RadioGroupIndex = 1
        Me.optPeplum1.Size = New System.Drawing.Size(105, 20)
        Me.optPeplum1.TabIndex = 0
        Me.optPeplum1.Tag = "1"
        '
        'grpPleats
        '
        Me.grpPleats.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPleats.Appearance.Options.UseBackColor = True
        Me.grpPleats.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPleats.AppearanceCaption.Options.UseFont = True
        Me.grpPleats.Controls.Add(Me.XtraScrollableControl13)
        Me.grpPleats.Location = New System.Drawing.Point(329, 11)
        Me.grpPleats.Name = "grpPleats"
        Me.grpPleats.Size = New System.Drawing.Size(155, 173)
        Me.grpPleats.TabIndex = 11
        Me.grpPleats.Text = "Pleats/Plackets"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl36)
        Me.XtraScrollableControl13.Controls.Add(Me.chkShoulderPlacket)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl13.Controls.Add(Me.chkCbBoxPleat)
        Me.XtraScrollableControl13.Controls.Add(Me.chkBKickPleat)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(151, 148)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseBackColor = True
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.Location = New System.Drawing.Point(13, 97)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(110, 2)
        Me.LabelControl36.TabIndex = 26
        '
        'chkShoulderPlacket
        '
        Me.chkShoulderPlacket.Location = New System.Drawing.Point(8, 112)
        Me.chkShoulderPlacket.Name = "chkShoulderPlacket"
        Me.chkShoulderPlacket.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        Me.chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        Me.chkShoulderPlacket.Size = New System.Drawing.Size(138, 20)
        Me.chkShoulderPlacket.TabIndex = 25
        '
        'LabelControl64
        '
        Me.LabelControl64.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl64.Appearance.Options.UseBackColor = True
        Me.LabelControl64.Appearance.Options.UseFont = True
        Me.LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl64.Location = New System.Drawing.Point(13, 49)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(110, 2)
        Me.LabelControl64.TabIndex = 18
        '
        'chkCbBoxPleat
        '
        Me.chkCbBoxPleat.Location = New System.Drawing.Point(8, 13)
        Me.chkCbBoxPleat.Name = "chkCbBoxPleat"
        Me.chkCbBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCbBoxPleat.Properties.Appearance.Options.UseFont = True
        Me.chkCbBoxPleat.Properties.Caption = "Cb Box Pleat"
        Me.chkCbBoxPleat.Size = New System.Drawing.Size(125, 20)
        Me.chkCbBoxPleat.TabIndex = 1
        '
        'chkBKickPleat
        '
        Me.chkBKickPleat.Location = New System.Drawing.Point(8, 64)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkBKickPleat.Properties.Caption = "Back Vent"
        Me.chkBKickPleat.Size = New System.Drawing.Size(138, 20)
        Me.chkBKickPleat.TabIndex = 0
        '
        'GroupControl41
        '
        Me.GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl41.Appearance.Options.UseBackColor = True
        Me.GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl41.AppearanceCaption.Options.UseFont = True
        Me.GroupControl41.Controls.Add(Me.XtraScrollableControl40)
        Me.GroupControl41.Location = New System.Drawing.Point(23, 11)
        Me.GroupControl41.Name = "GroupControl41"
        Me.GroupControl41.Size = New System.Drawing.Size(131, 173)
        Me.GroupControl41.TabIndex = 15
        Me.GroupControl41.Text = "Hem Shape"
        '
        'XtraScrollableControl40
        '
        Me.XtraScrollableControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl40.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl40.Controls.Add(Me.optHemShape5)
        Me.XtraScrollableControl40.Controls.Add(Me.optHemShape4)
        Me.XtraScrollableControl40.Controls.Add(Me.optHemShape3)
        Me.XtraScrollableControl40.Controls.Add(Me.optHemShape2)
        Me.XtraScrollableControl40.Controls.Add(Me.optHemShape1)
        Me.XtraScrollableControl40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl40.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl40.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl40.Name = "XtraScrollableControl40"
        Me.XtraScrollableControl40.Size = New System.Drawing.Size(127, 148)
        Me.XtraScrollableControl40.TabIndex = 0
        '
        'optHemShape5
        '
        Me.optHemShape5.Enabled = False
        Me.optHemShape5.Location = New System.Drawing.Point(10, 87)
        Me.optHemShape5.Name = "optHemShape5"
        Me.optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optHemShape5.Properties.Caption = "Round Side"
        Me.optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape5.Properties.RadioGroupIndex = 1
        Me.optHemShape5.Size = New System.Drawing.Size(115, 20)
        Me.optHemShape5.TabIndex = 7
        Me.optHemShape5.TabStop = False
        Me.optHemShape5.Tag = "5"
        '
        'optHemShape4
        '
        Me.optHemShape4.Location = New System.Drawing.Point(10, 112)
        Me.optHemShape4.Name = "optHemShape4"
        Me.optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optHemShape4.Properties.Caption = "Round Front"
        Me.optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape4.Properties.RadioGroupIndex = 1
        Me.optHemShape4.Size = New System.Drawing.Size(115, 20)
        Me.optHemShape4.TabIndex = 6
        Me.optHemShape4.TabStop = False
        Me.optHemShape4.Tag = "4"
        '
        'optHemShape3
        '
        Me.optHemShape3.Enabled = False
        Me.optHemShape3.Location = New System.Drawing.Point(10, 62)
        Me.optHemShape3.Name = "optHemShape3"
        Me.optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optHemShape3.Properties.Caption = "Weskit"
        Me.optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape3.Properties.RadioGroupIndex = 1
        Me.optHemShape3.Size = New System.Drawing.Size(115, 20)
        Me.optHemShape3.TabIndex = 2
        Me.optHemShape3.TabStop = False
        Me.optHemShape3.Tag = "3"
        '
        'optHemShape2
        '
        Me.optHemShape2.Enabled = False
        Me.optHemShape2.Location = New System.Drawing.Point(10, 37)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Shirt Tail"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(115, 20)
        Me.optHemShape2.TabIndex = 1
        Me.optHemShape2.TabStop = False
        Me.optHemShape2.Tag = "2"
        '
        'optHemShape1
        '
        Me.optHemShape1.EditValue = True
        Me.optHemShape1.Location = New System.Drawing.Point(10, 12)
        Me.optHemShape1.Name = "optHemShape1"
        Me.optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape1.Properties.Appearance.Options.UseFont = True
        Me.optHemShape1.Properties.Caption = "Straight"
        Me.optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape1.Properties.RadioGroupIndex = 1
        Me.optHemShape1.Size = New System.Drawing.Size(115, 20)
        Me.optHemShape1.TabIndex = 0
        Me.optHemShape1.Tag = "1"
        '
        'GroupControl38
        '
        Me.GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl38.Appearance.Options.UseBackColor = True
        Me.GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl38.AppearanceCaption.Options.UseFont = True
        Me.GroupControl38.Controls.Add(Me.XtraScrollableControl37)
        Me.GroupControl38.Controls.Add(Me.cmbBHemDepth)
        Me.GroupControl38.Controls.Add(Me.LabelControl85)
        Me.GroupControl38.Location = New System.Drawing.Point(506, 11)
        Me.GroupControl38.Name = "GroupControl38"
        Me.GroupControl38.Size = New System.Drawing.Size(228, 335)
        Me.GroupControl38.TabIndex = 12
        Me.GroupControl38.Text = "Settings"
        '
        'XtraScrollableControl37
        '
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.cmbBeltWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl97)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbCasingWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbPleatWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbKickPleat)
        Me.XtraScrollableControl37.Controls.Add(Me.lblBackVent)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbFHemDepth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(224, 310)
        Me.XtraScrollableControl37.TabIndex = 0
        '
        'cmbBeltWidth
        '
        Me.cmbBeltWidth.Enabled = False
        Me.cmbBeltWidth.Location = New System.Drawing.Point(144, 145)
        Me.cmbBeltWidth.Name = "cmbBeltWidth"
        Me.cmbBeltWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBeltWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbBeltWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBeltWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBeltWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBeltWidth.Properties.DropDownRows = 15
        Me.cmbBeltWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBeltWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBeltWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbBeltWidth.TabIndex = 138
        '
        'LabelControl97
        '
        Me.LabelControl97.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl97.Appearance.Options.UseFont = True
        Me.LabelControl97.Location = New System.Drawing.Point(12, 148)
        Me.LabelControl97.Name = "LabelControl97"
        Me.LabelControl97.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl97.TabIndex = 137
        Me.LabelControl97.Text = "Belt Width:"
        '
        'cmbRaiseWaist
        '
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(145, 198)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.DropDownRows = 15
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(63, 22)
        Me.cmbRaiseWaist.TabIndex = 136
        '
        'LabelControl90
        '
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.Location = New System.Drawing.Point(13, 201)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(104, 16)
        Me.LabelControl90.TabIndex = 135
        Me.LabelControl90.Text = "Raise Waistline:"
        '
        'cmbCasingWidth
        '
        Me.cmbCasingWidth.Enabled = False
        Me.cmbCasingWidth.Location = New System.Drawing.Point(145, 257)
        Me.cmbCasingWidth.Name = "cmbCasingWidth"
        Me.cmbCasingWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCasingWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCasingWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCasingWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCasingWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCasingWidth.Properties.DropDownRows = 15
        Me.cmbCasingWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCasingWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCasingWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCasingWidth.TabIndex = 134
        '
        'LabelControl100
        '
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(13, 260)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl100.TabIndex = 133
        Me.LabelControl100.Text = "Casing Width:"
        '
        'cmbPleatWidth
        '
        Me.cmbPleatWidth.Enabled = False
        Me.cmbPleatWidth.Location = New System.Drawing.Point(144, 119)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPleatWidth.Properties.DropDownRows = 15
        Me.cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPleatWidth.TabIndex = 113
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseBackColor = True
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl88.Location = New System.Drawing.Point(25, 76)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl88.TabIndex = 41
        '
        'LabelControl93
        '
        Me.LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl93.Appearance.Options.UseFont = True
        Me.LabelControl93.Location = New System.Drawing.Point(13, 122)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl93.TabIndex = 112
        Me.LabelControl93.Text = "Pleat Width:"
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseBackColor = True
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl51.Location = New System.Drawing.Point(25, 184)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl51.TabIndex = 40
        '
        'LabelControl92
        '
        Me.LabelControl92.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseBackColor = True
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl92.Location = New System.Drawing.Point(28, 241)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl92.TabIndex = 40
        '
        'cmbKickPleat
        '
        Me.cmbKickPleat.Enabled = False
        Me.cmbKickPleat.Location = New System.Drawing.Point(144, 93)
        Me.cmbKickPleat.Name = "cmbKickPleat"
        Me.cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKickPleat.Properties.Appearance.Options.UseFont = True
        Me.cmbKickPleat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKickPleat.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKickPleat.Properties.DropDownRows = 15
        Me.cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        Me.cmbKickPleat.TabIndex = 39
        '
        'lblBackVent
        '
        Me.lblBackVent.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackVent.Appearance.Options.UseFont = True
        Me.lblBackVent.Location = New System.Drawing.Point(12, 96)
        Me.lblBackVent.Name = "lblBackVent"
        Me.lblBackVent.Size = New System.Drawing.Size(93, 16)
        Me.lblBackVent.TabIndex = 38
        Me.lblBackVent.Text = "Back Vent Ht:"
        '
        'cmbFHemDepth
        '
        Me.cmbFHemDepth.Enabled = False
        Me.cmbFHemDepth.Location = New System.Drawing.Point(144, 42)
        Me.cmbFHemDepth.Name = "cmbFHemDepth"
        Me.cmbFHemDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFHemDepth.Properties.DropDownRows = 15
        Me.cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFHemDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFHemDepth.TabIndex = 32
        '
        'LabelControl74
        '
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(10, 45)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(124, 16)
        Me.LabelControl74.TabIndex = 26
        Me.LabelControl74.Text = "Hem Shape Depth:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(10, 16)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl55.TabIndex = 23
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(144, 13)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.DropDownRows = 15
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleWidth.TabIndex = 22
        '
        'cmbBHemDepth
        '
        Me.cmbBHemDepth.Enabled = False
        Me.cmbBHemDepth.Location = New System.Drawing.Point(133, 376)
        Me.cmbBHemDepth.Name = "cmbBHemDepth"
        Me.cmbBHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBHemDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbBHemDepth.TabIndex = 33
        Me.cmbBHemDepth.Visible = False
        '
        'LabelControl85
        '
        Me.LabelControl85.Location = New System.Drawing.Point(13, 379)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl85.TabIndex = 27
        Me.LabelControl85.Text = "Back Hem Depth:"
        Me.LabelControl85.Visible = False
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(23, 197)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(131, 126)
        Me.GroupControl39.TabIndex = 11
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem4)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem2)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(127, 101)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(10, 15)
        Me.optHem0.Name = "optHem0"
    End Sub
End Class
