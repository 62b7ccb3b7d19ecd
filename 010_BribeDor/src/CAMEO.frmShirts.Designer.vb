Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
        Me.LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl62.Location = New System.Drawing.Point(14, 207)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(90, 2)
        Me.LabelControl62.TabIndex = 18
        '
        'chkFYoke
        '
        Me.chkFYoke.Location = New System.Drawing.Point(16, 14)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFYoke.Properties.Appearance.Options.UseFont = True
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(91, 20)
        Me.chkFYoke.TabIndex = 8
        '
        'optYokeStyle4
        '
        Me.optYokeStyle4.Enabled = False
        Me.optYokeStyle4.Location = New System.Drawing.Point(16, 298)
        Me.optYokeStyle4.Name = "optYokeStyle4"
        Me.optYokeStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle4.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle4.Properties.Caption = "Western"
        Me.optYokeStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeStyle4.Properties.RadioGroupIndex = 1
        Me.optYokeStyle4.Size = New System.Drawing.Size(88, 20)
        Me.optYokeStyle4.TabIndex = 7
        Me.optYokeStyle4.TabStop = False
        Me.optYokeStyle4.Tag = "4"
        '
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(16, 272)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(88, 20)
        Me.optYokeStyle3.TabIndex = 7
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        '
        'optYokeSeam3
        '
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(14, 128)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Armscye"
        Me.optYokeSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(92, 20)
        Me.optYokeSeam3.TabIndex = 1
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        '
        'optYokeSeam2
        '
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(14, 103)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(92, 20)
        Me.optYokeSeam2.TabIndex = 1
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(16, 246)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(88, 20)
        Me.optYokeStyle2.TabIndex = 6
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        '
        'optYokeSeam1
        '
        Me.optYokeSeam1.EditValue = True
        Me.optYokeSeam1.Enabled = False
        Me.optYokeSeam1.Location = New System.Drawing.Point(15, 78)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam1.Properties.Caption = "Chest"
        Me.optYokeSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeSeam1.Properties.RadioGroupIndex = 2
        Me.optYokeSeam1.Size = New System.Drawing.Size(92, 20)
        Me.optYokeSeam1.TabIndex = 0
        Me.optYokeSeam1.Tag = "1"
        '
        'optYokeStyle1
        '
        Me.optYokeStyle1.EditValue = True
        Me.optYokeStyle1.Enabled = False
        Me.optYokeStyle1.Location = New System.Drawing.Point(16, 221)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle1.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle1.Properties.Caption = "Straight"
        Me.optYokeStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optYokeStyle1.Properties.RadioGroupIndex = 1
        Me.optYokeStyle1.Size = New System.Drawing.Size(88, 20)
        Me.optYokeStyle1.TabIndex = 2
        Me.optYokeStyle1.Tag = "1"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(729, 13)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(134, 119)
        Me.GroupControl39.TabIndex = 11
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem2)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem4)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(130, 94)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(16, 10)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(105, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem2
        '
        Me.optHem2.Location = New System.Drawing.Point(16, 61)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Band"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(105, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(16, 35)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Ribbing"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(105, 20)
        Me.optHem4.TabIndex = 0
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'grpHemSweep
        '
        Me.grpHemSweep.Appearance.BackColor = System.Drawing.Color.White
        Me.grpHemSweep.Appearance.Options.UseBackColor = True
        Me.grpHemSweep.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHemSweep.AppearanceCaption.Options.UseFont = True
        Me.grpHemSweep.Controls.Add(Me.XtraScrollableControl10)
        Me.grpHemSweep.Location = New System.Drawing.Point(376, 459)
        Me.grpHemSweep.Name = "grpHemSweep"
        Me.grpHemSweep.Size = New System.Drawing.Size(161, 95)
        Me.grpHemSweep.TabIndex = 15
        Me.grpHemSweep.Text = "Hemline Sweep"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep2)
        Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep1)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(157, 70)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'optHemSweep2
        '
        Me.optHemSweep2.Location = New System.Drawing.Point(10, 37)
        Me.optHemSweep2.Name = "optHemSweep2"
        Me.optHemSweep2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemSweep2.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep2.Properties.Caption = "Flared"
        Me.optHemSweep2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemSweep2.Properties.RadioGroupIndex = 1
        Me.optHemSweep2.Size = New System.Drawing.Size(105, 20)
        Me.optHemSweep2.TabIndex = 1
        Me.optHemSweep2.TabStop = False
        Me.optHemSweep2.Tag = "2"
        '
        'optHemSweep1
        '
        Me.optHemSweep1.EditValue = True
        Me.optHemSweep1.Location = New System.Drawing.Point(10, 11)
        Me.optHemSweep1.Name = "optHemSweep1"
        Me.optHemSweep1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemSweep1.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep1.Properties.Caption = "Straight"
        Me.optHemSweep1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemSweep1.Properties.RadioGroupIndex = 1
        Me.optHemSweep1.Size = New System.Drawing.Size(105, 20)
        Me.optHemSweep1.TabIndex = 0
        Me.optHemSweep1.Tag = "1"
        '
        'GroupControl41
        '
        Me.GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl41.Appearance.Options.UseBackColor = True
        Me.GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl41.AppearanceCaption.Options.UseFont = True
        Me.GroupControl41.Controls.Add(Me.XtraScrollableControl40)
        Me.GroupControl41.Location = New System.Drawing.Point(555, 409)
        Me.GroupControl41.Name = "GroupControl41"
        Me.GroupControl41.Size = New System.Drawing.Size(155, 175)
        Me.GroupControl41.TabIndex = 14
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
        Me.XtraScrollableControl40.Size = New System.Drawing.Size(151, 150)
        Me.XtraScrollableControl40.TabIndex = 0
        '
        'optHemShape5
        '
        Me.optHemShape5.Location = New System.Drawing.Point(10, 88)
        Me.optHemShape5.Name = "optHemShape5"
        Me.optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optHemShape5.Properties.Caption = "Round Side"
        Me.optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemShape5.Properties.RadioGroupIndex = 1
        Me.optHemShape5.Size = New System.Drawing.Size(105, 20)
        Me.optHemShape5.TabIndex = 7
        Me.optHemShape5.TabStop = False
        Me.optHemShape5.Tag = "5"
        '
        'optHemShape4
        '
        Me.optHemShape4.Location = New System.Drawing.Point(10, 114)
        Me.optHemShape4.Name = "optHemShape4"
        Me.optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optHemShape4.Properties.Caption = "Round Front"
        Me.optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemShape4.Properties.RadioGroupIndex = 1
        Me.optHemShape4.Size = New System.Drawing.Size(105, 20)
        Me.optHemShape4.TabIndex = 6
        Me.optHemShape4.TabStop = False
        Me.optHemShape4.Tag = "4"
        '
        'optHemShape3
        '
        Me.optHemShape3.Location = New System.Drawing.Point(10, 61)
        Me.optHemShape3.Name = "optHemShape3"
        Me.optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optHemShape3.Properties.Caption = "Weskit"
        Me.optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemShape3.Properties.RadioGroupIndex = 1
        Me.optHemShape3.Size = New System.Drawing.Size(105, 20)
        Me.optHemShape3.TabIndex = 2
        Me.optHemShape3.TabStop = False
        Me.optHemShape3.Tag = "3"
        '
        'optHemShape2
        '
        Me.optHemShape2.Location = New System.Drawing.Point(10, 35)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Shirt Tail"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(105, 20)
        Me.optHemShape2.TabIndex = 1
        Me.optHemShape2.TabStop = False
        Me.optHemShape2.Tag = "2"
        '
        'optHemShape1
        '
        Me.optHemShape1.EditValue = True
        Me.optHemShape1.Location = New System.Drawing.Point(10, 10)
        Me.optHemShape1.Name = "optHemShape1"
        Me.optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape1.Properties.Appearance.Options.UseFont = True
        Me.optHemShape1.Properties.Caption = "Straight"
        Me.optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optHemShape1.Properties.RadioGroupIndex = 1
        Me.optHemShape1.Size = New System.Drawing.Size(105, 20)
        Me.optHemShape1.TabIndex = 0
        Me.optHemShape1.Tag = "1"
        '
        'grpPleats
        '
        Me.grpPleats.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPleats.Appearance.Options.UseBackColor = True
        Me.grpPleats.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPleats.AppearanceCaption.Options.UseFont = True
        Me.grpPleats.Controls.Add(Me.XtraScrollableControl11)
        Me.grpPleats.Location = New System.Drawing.Point(376, 327)
        Me.grpPleats.Name = "grpPleats"
        Me.grpPleats.Size = New System.Drawing.Size(161, 117)
        Me.grpPleats.TabIndex = 11
        Me.grpPleats.Text = "Details"
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.chkShoulderPlacket)
        Me.XtraScrollableControl11.Controls.Add(Me.chkCasing)
        Me.XtraScrollableControl11.Controls.Add(Me.chkCbBoxPleat)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(157, 92)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'chkShoulderPlacket
        '
        Me.chkShoulderPlacket.Location = New System.Drawing.Point(9, 57)
        Me.chkShoulderPlacket.Name = "chkShoulderPlacket"
        Me.chkShoulderPlacket.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        Me.chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        Me.chkShoulderPlacket.Size = New System.Drawing.Size(143, 20)
        Me.chkShoulderPlacket.TabIndex = 46
        '
        'chkCasing
        '
        Me.chkCasing.Location = New System.Drawing.Point(9, 31)
        Me.chkCasing.Name = "chkCasing"
        Me.chkCasing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCasing.Properties.Appearance.Options.UseFont = True
        Me.chkCasing.Properties.Caption = "Waist Casing"
        Me.chkCasing.Size = New System.Drawing.Size(143, 20)
        Me.chkCasing.TabIndex = 45
        '
        'chkCbBoxPleat
        '
        Me.chkCbBoxPleat.Location = New System.Drawing.Point(10, 6)
        Me.chkCbBoxPleat.Name = "chkCbBoxPleat"
        Me.chkCbBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCbBoxPleat.Properties.Appearance.Options.UseFont = True
        Me.chkCbBoxPleat.Properties.Caption = "Center Back Pleat"
        Me.chkCbBoxPleat.Size = New System.Drawing.Size(143, 20)
        Me.chkCbBoxPleat.TabIndex = 1
        '
        'tabDarts
        '
        Me.tabDarts.AutoScroll = True
        Me.tabDarts.Controls.Add(Me.grpUFDarts)
        Me.tabDarts.Controls.Add(Me.grpUBDarts)
        Me.tabDarts.Controls.Add(Me.GroupControl17)
        Me.tabDarts.Controls.Add(Me.GroupControl19)
        Me.tabDarts.Controls.Add(Me.GroupControl37)
        Me.tabDarts.Controls.Add(Me.GroupControl36)
        Me.tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Size = New System.Drawing.Size(882, 706)
        Me.tabDarts.Text = "Darts"
        '
        'grpUFDarts
        '
        Me.grpUFDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUFDarts.Appearance.Options.UseBackColor = True
        Me.grpUFDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUFDarts.AppearanceCaption.Options.UseFont = True
        Me.grpUFDarts.Controls.Add(Me.XtraScrollableControl8)
        Me.grpUFDarts.Location = New System.Drawing.Point(15, 16)
        Me.grpUFDarts.Name = "grpUFDarts"
        Me.grpUFDarts.Size = New System.Drawing.Size(178, 185)
        Me.grpUFDarts.TabIndex = 58
        Me.grpUFDarts.Text = "Front Darts"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.optFDarts4)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDarts3)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDarts2)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDarts1)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDarts0)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(174, 160)
        Me.XtraScrollableControl8.TabIndex = 0
        '
        'optFDarts4
        '
        Me.optFDarts4.Location = New System.Drawing.Point(10, 122)
        Me.optFDarts4.Name = "optFDarts4"
        Me.optFDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFDarts4.Properties.Caption = "Center Gore"
        Me.optFDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optFDarts4.Properties.RadioGroupIndex = 1
        Me.optFDarts4.Size = New System.Drawing.Size(133, 20)
        Me.optFDarts4.TabIndex = 8
        Me.optFDarts4.TabStop = False
        Me.optFDarts4.Tag = "4"
        '
        'optFDarts3
        '
        Me.optFDarts3.Location = New System.Drawing.Point(10, 92)
        Me.optFDarts3.Name = "optFDarts3"
        Me.optFDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFDarts3.Properties.Caption = "Neckline Gore"
        Me.optFDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optFDarts3.Properties.RadioGroupIndex = 1
        Me.optFDarts3.Size = New System.Drawing.Size(133, 20)
        Me.optFDarts3.TabIndex = 7
        Me.optFDarts3.TabStop = False
        Me.optFDarts3.Tag = "3"
        '
        'optFDarts2
        '
        Me.optFDarts2.Location = New System.Drawing.Point(10, 62)
        Me.optFDarts2.Name = "optFDarts2"
        Me.optFDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFDarts2.Properties.Caption = "Armscye Gore"
        Me.optFDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optFDarts2.Properties.RadioGroupIndex = 1
        Me.optFDarts2.Size = New System.Drawing.Size(133, 20)
        Me.optFDarts2.TabIndex = 6
        Me.optFDarts2.TabStop = False
        Me.optFDarts2.Tag = "2"
        '
        'optFDarts1
        '
        Me.optFDarts1.Location = New System.Drawing.Point(10, 34)
        Me.optFDarts1.Name = "optFDarts1"
        Me.optFDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFDarts1.Properties.Caption = "Shoulder Gore"
        Me.optFDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optFDarts1.Properties.RadioGroupIndex = 1
        Me.optFDarts1.Size = New System.Drawing.Size(133, 20)
        Me.optFDarts1.TabIndex = 2
        Me.optFDarts1.TabStop = False
        Me.optFDarts1.Tag = "1"
        '
        'optFDarts0
        '
        Me.optFDarts0.EditValue = True
        Me.optFDarts0.Location = New System.Drawing.Point(10, 5)
        Me.optFDarts0.Name = "optFDarts0"
        Me.optFDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFDarts0.Properties.Caption = "No Darts"
        Me.optFDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optFDarts0.Properties.RadioGroupIndex = 1
        Me.optFDarts0.Size = New System.Drawing.Size(133, 20)
        Me.optFDarts0.TabIndex = 0
        Me.optFDarts0.Tag = "0"
        '
        'grpUBDarts
        '
        Me.grpUBDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUBDarts.Appearance.Options.UseBackColor = True
        Me.grpUBDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUBDarts.AppearanceCaption.Options.UseFont = True
        Me.grpUBDarts.Controls.Add(Me.XtraScrollableControl9)
        Me.grpUBDarts.Location = New System.Drawing.Point(15, 213)
        Me.grpUBDarts.Name = "grpUBDarts"
        Me.grpUBDarts.Size = New System.Drawing.Size(178, 305)
        Me.grpUBDarts.TabIndex = 57
        Me.grpUBDarts.Text = "Back Darts"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts4)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts7)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts3)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts6)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts5)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts2)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts8)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts9)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts1)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts0)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(174, 280)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optBDarts4
        '
        Me.optBDarts4.Location = New System.Drawing.Point(10, 136)
        Me.optBDarts4.Name = "optBDarts4"
        Me.optBDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBDarts4.Properties.Caption = "Center Back"
        Me.optBDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts4.Properties.RadioGroupIndex = 1
        Me.optBDarts4.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts4.TabIndex = 8
        Me.optBDarts4.TabStop = False
        Me.optBDarts4.Tag = "4"
        '
        'optBDarts7
        '
        Me.optBDarts7.Location = New System.Drawing.Point(10, 111)
        Me.optBDarts7.Name = "optBDarts7"
        Me.optBDarts7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts7.Properties.Appearance.Options.UseFont = True
        Me.optBDarts7.Properties.Caption = "Armscye Unsewn"
        Me.optBDarts7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts7.Properties.RadioGroupIndex = 1
        Me.optBDarts7.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts7.TabIndex = 7
        Me.optBDarts7.TabStop = False
        Me.optBDarts7.Tag = "7"
        '
        'optBDarts3
        '
        Me.optBDarts3.Location = New System.Drawing.Point(10, 86)
        Me.optBDarts3.Name = "optBDarts3"
        Me.optBDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBDarts3.Properties.Caption = "Armscye"
        Me.optBDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts3.Properties.RadioGroupIndex = 1
        Me.optBDarts3.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts3.TabIndex = 6
        Me.optBDarts3.TabStop = False
        Me.optBDarts3.Tag = "3"
        '
        'optBDarts6
        '
        Me.optBDarts6.Location = New System.Drawing.Point(10, 186)
        Me.optBDarts6.Name = "optBDarts6"
        Me.optBDarts6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts6.Properties.Appearance.Options.UseFont = True
        Me.optBDarts6.Properties.Caption = "Armscye Gore"
        Me.optBDarts6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts6.Properties.RadioGroupIndex = 1
        Me.optBDarts6.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts6.TabIndex = 4
        Me.optBDarts6.TabStop = False
        Me.optBDarts6.Tag = "6"
        '
        'optBDarts5
        '
        Me.optBDarts5.Location = New System.Drawing.Point(10, 161)
        Me.optBDarts5.Name = "optBDarts5"
        Me.optBDarts5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts5.Properties.Appearance.Options.UseFont = True
        Me.optBDarts5.Properties.Caption = "Shoulder Gore"
        Me.optBDarts5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts5.Properties.RadioGroupIndex = 1
        Me.optBDarts5.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts5.TabIndex = 3
        Me.optBDarts5.TabStop = False
        Me.optBDarts5.Tag = "5"
        '
        'optBDarts2
        '
        Me.optBDarts2.Location = New System.Drawing.Point(10, 61)
        Me.optBDarts2.Name = "optBDarts2"
        Me.optBDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBDarts2.Properties.Caption = "Neckline"
        Me.optBDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts2.Properties.RadioGroupIndex = 1
        Me.optBDarts2.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts2.TabIndex = 2
        Me.optBDarts2.TabStop = False
        Me.optBDarts2.Tag = "2"
        '
        'optBDarts8
        '
        Me.optBDarts8.Location = New System.Drawing.Point(10, 211)
        Me.optBDarts8.Name = "optBDarts8"
        Me.optBDarts8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts8.Properties.Appearance.Options.UseFont = True
        Me.optBDarts8.Properties.Caption = "Back Vent"
        Me.optBDarts8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts8.Properties.RadioGroupIndex = 1
        Me.optBDarts8.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts8.TabIndex = 4
        Me.optBDarts8.TabStop = False
        Me.optBDarts8.Tag = "8"
        '
        'optBDarts9
        '
        Me.optBDarts9.Location = New System.Drawing.Point(10, 236)
        Me.optBDarts9.Name = "optBDarts9"
        Me.optBDarts9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts9.Properties.Appearance.Options.UseFont = True
        Me.optBDarts9.Properties.Caption = "Action Pleat"
        Me.optBDarts9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts9.Properties.RadioGroupIndex = 1
        Me.optBDarts9.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts9.TabIndex = 4
        Me.optBDarts9.TabStop = False
        Me.optBDarts9.Tag = "9"
        '
        'optBDarts1
        '
        Me.optBDarts1.Location = New System.Drawing.Point(10, 36)
        Me.optBDarts1.Name = "optBDarts1"
        Me.optBDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBDarts1.Properties.Caption = "Shoulder"
        Me.optBDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts1.Properties.RadioGroupIndex = 1
        Me.optBDarts1.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts1.TabIndex = 1
        Me.optBDarts1.TabStop = False
        Me.optBDarts1.Tag = "1"
        '
        'optBDarts0
        '
        Me.optBDarts0.EditValue = True
        Me.optBDarts0.Location = New System.Drawing.Point(10, 11)
        Me.optBDarts0.Name = "optBDarts0"
        Me.optBDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBDarts0.Properties.Caption = "No Darts"
        Me.optBDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBDarts0.Properties.RadioGroupIndex = 1
        Me.optBDarts0.Size = New System.Drawing.Size(149, 20)
        Me.optBDarts0.TabIndex = 0
        Me.optBDarts0.Tag = "0"
        '
        'GroupControl17
        '
        Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl17.Appearance.Options.UseBackColor = True
        Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl17.AppearanceCaption.Options.UseFont = True
        Me.GroupControl17.Controls.Add(Me.XtraScrollableControl16)
        Me.GroupControl17.Location = New System.Drawing.Point(208, 159)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(154, 122)
        Me.GroupControl17.TabIndex = 56
        Me.GroupControl17.Text = "Back Torso Darts"
        '
        'XtraScrollableControl16
        '
        Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts2)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts1)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts0)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(150, 97)
        Me.XtraScrollableControl16.TabIndex = 0
        '
        'optBTorsoDarts2
        '
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(10, 62)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optBTorsoDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts2.TabIndex = 2
        Me.optBTorsoDarts2.TabStop = False
        Me.optBTorsoDarts2.Tag = "2"
        '
        'optBTorsoDarts1
        '
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(10, 37)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts1.TabIndex = 1
        Me.optBTorsoDarts1.TabStop = False
        Me.optBTorsoDarts1.Tag = "1"
        '
        'optBTorsoDarts0
        '
        Me.optBTorsoDarts0.EditValue = True
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(10, 12)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(96, 20)
        Me.optBTorsoDarts0.TabIndex = 0
        Me.optBTorsoDarts0.Tag = "0"
        '
        'GroupControl19
        '
        Me.GroupControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl19.Appearance.Options.UseBackColor = True
        Me.GroupControl19.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl19.AppearanceCaption.Options.UseFont = True
        Me.GroupControl19.Controls.Add(Me.XtraScrollableControl62)
        Me.GroupControl19.Location = New System.Drawing.Point(208, 16)
        Me.GroupControl19.Name = "GroupControl19"
        Me.GroupControl19.Size = New System.Drawing.Size(154, 123)
        Me.GroupControl19.TabIndex = 55
        Me.GroupControl19.Text = "Front Torso Darts"
        '
        'XtraScrollableControl62
        '
        Me.XtraScrollableControl62.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl62.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl62.Controls.Add(Me.optFTorsoDarts2)
    End Sub

End Class
