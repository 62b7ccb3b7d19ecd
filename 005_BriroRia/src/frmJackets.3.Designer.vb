Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle4)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam3)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl52.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
        Me.XtraScrollableControl52.Size = New System.Drawing.Size(132, 304)
        Me.XtraScrollableControl52.TabIndex = 0
        '
        'optYokeSeam5
        '
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(9, 162)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(85, 20)
        Me.optYokeSeam5.TabIndex = 25
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        '
        'optYokeSeam4
        '
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(9, 139)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam4.TabIndex = 23
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        '
        'chkBYoke
        '
        Me.chkBYoke.Location = New System.Drawing.Point(9, 32)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(91, 20)
        Me.chkBYoke.TabIndex = 19
        '
        'LabelControl86
        '
        Me.LabelControl86.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseBackColor = True
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl86.Location = New System.Drawing.Point(9, 57)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl86.TabIndex = 18
        '
        'LabelControl76
        '
        Me.LabelControl76.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl76.Appearance.Options.UseBackColor = True
        Me.LabelControl76.Appearance.Options.UseFont = True
        Me.LabelControl76.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl76.Location = New System.Drawing.Point(8, 191)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl76.TabIndex = 18
        '
        'chkFYoke
        '
        Me.chkFYoke.Location = New System.Drawing.Point(9, 10)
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
        Me.optYokeStyle4.Location = New System.Drawing.Point(9, 272)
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
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(9, 249)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(72, 20)
        Me.optYokeStyle3.TabIndex = 7
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        '
        'optYokeSeam3
        '
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(8, 114)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Armscye"
        Me.optYokeSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam3.TabIndex = 1
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        '
        'optYokeSeam2
        '
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(8, 91)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam2.TabIndex = 1
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(9, 224)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(72, 20)
        Me.optYokeStyle2.TabIndex = 6
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        '
        'optYokeSeam1
        '
        Me.optYokeSeam1.EditValue = True
        Me.optYokeSeam1.Enabled = False
        Me.optYokeSeam1.Location = New System.Drawing.Point(8, 67)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam1.Properties.Caption = "Chest"
        Me.optYokeSeam1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam1.Properties.RadioGroupIndex = 2
        Me.optYokeSeam1.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam1.TabIndex = 0
        Me.optYokeSeam1.Tag = "1"
        '
        'optYokeStyle1
        '
        Me.optYokeStyle1.EditValue = True
        Me.optYokeStyle1.Enabled = False
        Me.optYokeStyle1.Location = New System.Drawing.Point(9, 200)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle1.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle1.Properties.Caption = "Straight"
        Me.optYokeStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle1.Properties.RadioGroupIndex = 1
        Me.optYokeStyle1.Size = New System.Drawing.Size(85, 20)
        Me.optYokeStyle1.TabIndex = 2
        Me.optYokeStyle1.Tag = "1"
        '
        'GroupControl21
        '
        Me.GroupControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl21.Appearance.Options.UseFont = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.lstFNeckStyles)
        Me.GroupControl21.Location = New System.Drawing.Point(177, 14)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(123, 464)
        Me.GroupControl21.TabIndex = 365
        Me.GroupControl21.Text = "Front Neck"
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
        Me.lstFNeckStyles.Size = New System.Drawing.Size(119, 439)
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
        'GroupControl22
        '
        Me.GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstMainStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(27, 11)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(134, 467)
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
        Me.lstMainStyles.Size = New System.Drawing.Size(130, 442)
        Me.lstMainStyles.TabIndex = 361
        '
        'grpBNeck
        '
        Me.grpBNeck.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBNeck.Appearance.Options.UseBackColor = True
        Me.grpBNeck.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNeck.AppearanceCaption.Options.UseFont = True
        Me.grpBNeck.Controls.Add(Me.optBNeck4)
        Me.grpBNeck.Controls.Add(Me.scrollBNeck)
        Me.grpBNeck.Controls.Add(Me.optBNeck8)
        Me.grpBNeck.Controls.Add(Me.optBNeck9)
        Me.grpBNeck.Location = New System.Drawing.Point(316, 14)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(134, 217)
        Me.grpBNeck.TabIndex = 64
        Me.grpBNeck.Text = "Back Neck"
        '
        'optBNeck4
        '
        Me.optBNeck4.Location = New System.Drawing.Point(145, 107)
        Me.optBNeck4.Name = "optBNeck4"
        Me.optBNeck4.Properties.Caption = "Boat"
        Me.optBNeck4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck4.Properties.RadioGroupIndex = 1
        Me.optBNeck4.Size = New System.Drawing.Size(68, 19)
        Me.optBNeck4.TabIndex = 11
        Me.optBNeck4.TabStop = False
        Me.optBNeck4.Tag = "4"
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
        Me.scrollBNeck.Size = New System.Drawing.Size(130, 192)
        Me.scrollBNeck.TabIndex = 0
        Me.scrollBNeck.Tag = "3"
        '
        'optBNeck14
        '
        Me.optBNeck14.Location = New System.Drawing.Point(9, 134)
        Me.optBNeck14.Name = "optBNeck14"
        Me.optBNeck14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck14.Properties.Appearance.Options.UseFont = True
        Me.optBNeck14.Properties.Caption = "Keyhole"
        Me.optBNeck14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck14.Properties.RadioGroupIndex = 1
        Me.optBNeck14.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck14.TabIndex = 9
        Me.optBNeck14.TabStop = False
        Me.optBNeck14.Tag = "14"
        '
        'optBNeck7
        '
        Me.optBNeck7.Location = New System.Drawing.Point(9, 159)
        Me.optBNeck7.Name = "optBNeck7"
        Me.optBNeck7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck7.Properties.Appearance.Options.UseFont = True
        Me.optBNeck7.Properties.Caption = "Diamond"
        Me.optBNeck7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck7.Properties.RadioGroupIndex = 1
        Me.optBNeck7.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck7.TabIndex = 8
        Me.optBNeck7.TabStop = False
        Me.optBNeck7.Tag = "7"
        '
        'optBNeck6
        '
        Me.optBNeck6.Location = New System.Drawing.Point(9, 109)
        Me.optBNeck6.Name = "optBNeck6"
        Me.optBNeck6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck6.Properties.Appearance.Options.UseFont = True
        Me.optBNeck6.Properties.Caption = "Square"
        Me.optBNeck6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck6.Properties.RadioGroupIndex = 1
        Me.optBNeck6.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck6.TabIndex = 7
        Me.optBNeck6.TabStop = False
        Me.optBNeck6.Tag = "6"
        '
        'optBNeck5
        '
        Me.optBNeck5.Location = New System.Drawing.Point(9, 84)
        Me.optBNeck5.Name = "optBNeck5"
        Me.optBNeck5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck5.Properties.Appearance.Options.UseFont = True
        Me.optBNeck5.Properties.Caption = "Curved Vee"
        Me.optBNeck5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck5.Properties.RadioGroupIndex = 1
        Me.optBNeck5.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck5.TabIndex = 6
        Me.optBNeck5.TabStop = False
        Me.optBNeck5.Tag = "5"
        '
        'optBNeck3
        '
        Me.optBNeck3.Location = New System.Drawing.Point(9, 59)
        Me.optBNeck3.Name = "optBNeck3"
        Me.optBNeck3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck3.Properties.Appearance.Options.UseFont = True
        Me.optBNeck3.Properties.Caption = "Straight Vee"
        Me.optBNeck3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck3.Properties.RadioGroupIndex = 1
        Me.optBNeck3.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck3.TabIndex = 2
        Me.optBNeck3.TabStop = False
        Me.optBNeck3.Tag = "3"
        '
        'optBNeck2
        '
        Me.optBNeck2.Location = New System.Drawing.Point(9, 34)
        Me.optBNeck2.Name = "optBNeck2"
        Me.optBNeck2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck2.Properties.Appearance.Options.UseFont = True
        Me.optBNeck2.Properties.Caption = "Scoop"
        Me.optBNeck2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck2.Properties.RadioGroupIndex = 1
        Me.optBNeck2.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck2.TabIndex = 1
        Me.optBNeck2.TabStop = False
        Me.optBNeck2.Tag = "2"
        '
        'optBNeck1
        '
        Me.optBNeck1.EditValue = True
        Me.optBNeck1.Location = New System.Drawing.Point(9, 9)
        Me.optBNeck1.Name = "optBNeck1"
        Me.optBNeck1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBNeck1.Properties.Appearance.Options.UseFont = True
        Me.optBNeck1.Properties.Caption = "Jewel"
        Me.optBNeck1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck1.Properties.RadioGroupIndex = 1
        Me.optBNeck1.Size = New System.Drawing.Size(102, 20)
        Me.optBNeck1.TabIndex = 0
        Me.optBNeck1.Tag = "1"
        '
        'optBNeck8
        '
        Me.optBNeck8.Location = New System.Drawing.Point(8, 217)
        Me.optBNeck8.Name = "optBNeck8"
        Me.optBNeck8.Properties.Caption = "Cowl"
        Me.optBNeck8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
        Me.optBNeck9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBNeck9.Properties.RadioGroupIndex = 1
        Me.optBNeck9.Size = New System.Drawing.Size(105, 19)
        Me.optBNeck9.TabIndex = 4
        Me.optBNeck9.TabStop = False
        Me.optBNeck9.Tag = "9"
        Me.optBNeck9.Visible = False
        '
        'grpBClosure
        '
        Me.grpBClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBClosure.Appearance.Options.UseBackColor = True
        Me.grpBClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBClosure.AppearanceCaption.Options.UseFont = True
        Me.grpBClosure.Controls.Add(Me.XtraScrollableControl33)
        Me.grpBClosure.Location = New System.Drawing.Point(467, 249)
        Me.grpBClosure.Name = "grpBClosure"
        Me.grpBClosure.Size = New System.Drawing.Size(160, 183)
        Me.grpBClosure.TabIndex = 63
        Me.grpBClosure.Text = "Back Closure"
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
        Me.XtraScrollableControl33.Size = New System.Drawing.Size(156, 158)
        Me.XtraScrollableControl33.TabIndex = 0
        '
        'optBClosure0
        '
        Me.optBClosure0.EditValue = True
        Me.optBClosure0.Location = New System.Drawing.Point(12, 12)
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure0.Properties.Appearance.Options.UseFont = True
        Me.optBClosure0.Properties.Caption = "No Closure"
        Me.optBClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure0.Properties.RadioGroupIndex = 1
        Me.optBClosure0.Size = New System.Drawing.Size(115, 20)
        Me.optBClosure0.TabIndex = 1
        Me.optBClosure0.Tag = "0"
        '
        'optBClosure4
        '
        Me.optBClosure4.Location = New System.Drawing.Point(12, 120)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure4.Properties.Appearance.Options.UseFont = True
        Me.optBClosure4.Properties.Caption = "Back Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure4.Properties.RadioGroupIndex = 1
        Me.optBClosure4.Size = New System.Drawing.Size(113, 20)
        Me.optBClosure4.TabIndex = 0
        Me.optBClosure4.TabStop = False
        Me.optBClosure4.Tag = "4"
        '
        'optBClosure3
        '
        Me.optBClosure3.Location = New System.Drawing.Point(12, 92)
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure3.Properties.Appearance.Options.UseFont = True
        Me.optBClosure3.Properties.Caption = "Back Placket"
        Me.optBClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure3.Properties.RadioGroupIndex = 1
        Me.optBClosure3.Size = New System.Drawing.Size(113, 20)
        Me.optBClosure3.TabIndex = 0
        Me.optBClosure3.TabStop = False
        Me.optBClosure3.Tag = "3"
        '
        'optBClosure2
        '
        Me.optBClosure2.Location = New System.Drawing.Point(12, 65)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(113, 20)
        Me.optBClosure2.TabIndex = 0
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        '
        'optBClosure1
        '
        Me.optBClosure1.Location = New System.Drawing.Point(12, 38)
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure1.Properties.Appearance.Options.UseFont = True
        Me.optBClosure1.Properties.Caption = "Back Zipper"
        Me.optBClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure1.Properties.RadioGroupIndex = 1
        Me.optBClosure1.Size = New System.Drawing.Size(113, 20)
        Me.optBClosure1.TabIndex = 0
        Me.optBClosure1.TabStop = False
        Me.optBClosure1.Tag = "1"
        '
        'grpUClosure
        '
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True
        Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUClosure.AppearanceCaption.Options.UseFont = True
        Me.grpUClosure.Controls.Add(Me.XtraScrollableControl5)
        Me.grpUClosure.Location = New System.Drawing.Point(467, 14)
        Me.grpUClosure.Name = "grpUClosure"
        Me.grpUClosure.Size = New System.Drawing.Size(160, 219)
        Me.grpUClosure.TabIndex = 62
        Me.grpUClosure.Text = "Front Closure"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure17)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure8)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure0)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure1)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure7)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure2)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure3)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(156, 194)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'optClosure17
        '
        Me.optClosure17.Location = New System.Drawing.Point(8, 136)
        Me.optClosure17.Name = "optClosure17"
        Me.optClosure17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure17.Properties.Appearance.Options.UseFont = True
        Me.optClosure17.Properties.Caption = "Front Opening"
        Me.optClosure17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure17.Properties.RadioGroupIndex = 1
        Me.optClosure17.Size = New System.Drawing.Size(125, 20)
        Me.optClosure17.TabIndex = 9
        Me.optClosure17.TabStop = False
        Me.optClosure17.Tag = "17"
        '
        'optClosure8
        '
        Me.optClosure8.Location = New System.Drawing.Point(8, 61)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure8.Properties.Appearance.Options.UseFont = True
        Me.optClosure8.Properties.Caption = "Button Placket"
        Me.optClosure8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure8.Properties.RadioGroupIndex = 1
        Me.optClosure8.Size = New System.Drawing.Size(130, 20)
        Me.optClosure8.TabIndex = 0
        Me.optClosure8.TabStop = False
        Me.optClosure8.Tag = "8"
        '
        'optClosure0
        '
        Me.optClosure0.Location = New System.Drawing.Point(8, 161)
        Me.optClosure0.Name = "optClosure0"
        Me.optClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure0.Properties.Appearance.Options.UseFont = True
        Me.optClosure0.Properties.Caption = "No Closure"
        Me.optClosure0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure0.Properties.RadioGroupIndex = 1
        Me.optClosure0.Size = New System.Drawing.Size(130, 20)
        Me.optClosure0.TabIndex = 0
        Me.optClosure0.TabStop = False
        Me.optClosure0.Tag = "0"
        '
        'optClosure1
        '
        Me.optClosure1.EditValue = True
        Me.optClosure1.Location = New System.Drawing.Point(8, 11)
        Me.optClosure1.Name = "optClosure1"
        Me.optClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure1.Properties.Appearance.Options.UseFont = True
        Me.optClosure1.Properties.Caption = "Single Breasted"
        Me.optClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure1.Properties.RadioGroupIndex = 1
        Me.optClosure1.Size = New System.Drawing.Size(130, 20)
        Me.optClosure1.TabIndex = 1
        Me.optClosure1.Tag = "1"
        '
        'optClosure7
        '
        Me.optClosure7.Location = New System.Drawing.Point(8, 86)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure7.Properties.Appearance.Options.UseFont = True
        Me.optClosure7.Properties.Caption = "Hidden Placket"
        Me.optClosure7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure7.Properties.RadioGroupIndex = 1
        Me.optClosure7.Size = New System.Drawing.Size(130, 20)
        Me.optClosure7.TabIndex = 4
        Me.optClosure7.TabStop = False
        Me.optClosure7.Tag = "7"
        '
        'optClosure2
        '
        Me.optClosure2.Location = New System.Drawing.Point(8, 36)
        Me.optClosure2.Name = "optClosure2"
        Me.optClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure2.Properties.Appearance.Options.UseFont = True
        Me.optClosure2.Properties.Caption = "Double Breasted"
        Me.optClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure2.Properties.RadioGroupIndex = 1
        Me.optClosure2.Size = New System.Drawing.Size(130, 20)
        Me.optClosure2.TabIndex = 2
        Me.optClosure2.TabStop = False
        Me.optClosure2.Tag = "2"
        '
        'optClosure3
        '
        Me.optClosure3.Location = New System.Drawing.Point(8, 111)
        Me.optClosure3.Name = "optClosure3"
        Me.optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure3.Properties.Appearance.Options.UseFont = True
        Me.optClosure3.Properties.Caption = "Front Zipper"
        Me.optClosure3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure3.Properties.RadioGroupIndex = 1
        Me.optClosure3.Size = New System.Drawing.Size(130, 20)
        Me.optClosure3.TabIndex = 6
        Me.optClosure3.TabStop = False
        Me.optClosure3.Tag = "3"
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl44)
        Me.GroupControl9.Controls.Add(Me.CheckEdit1)
        Me.GroupControl9.Location = New System.Drawing.Point(316, 249)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(134, 93)
        Me.GroupControl9.TabIndex = 50
        Me.GroupControl9.Text = "Waist Fit"
        '
        'XtraScrollableControl44
        '
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.optWaistFit3)
        Me.XtraScrollableControl44.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(130, 68)
        Me.XtraScrollableControl44.TabIndex = 0
        '
        'optWaistFit3
        '
        Me.optWaistFit3.EditValue = True
        Me.optWaistFit3.Location = New System.Drawing.Point(10, 6)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(85, 20)
        Me.optWaistFit3.TabIndex = 6
        Me.optWaistFit3.Tag = "3"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.Location = New System.Drawing.Point(10, 34)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(85, 20)
        Me.optWaistFit1.TabIndex = 1
        Me.optWaistFit1.TabStop = False
        Me.optWaistFit1.Tag = "1"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(-13, 262)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Curved"
        Me.CheckEdit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.CheckEdit1.Properties.RadioGroupIndex = 1
        Me.CheckEdit1.Size = New System.Drawing.Size(182, 19)
        Me.CheckEdit1.TabIndex = 9
        Me.CheckEdit1.TabStop = False
        Me.CheckEdit1.Tag = "10"
        Me.CheckEdit1.Visible = False
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.optHemSweep3)
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl55)
        Me.GroupControl7.Location = New System.Drawing.Point(316, 365)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(134, 95)
        Me.GroupControl7.TabIndex = 30
        Me.GroupControl7.Text = "Hem Sweep"
        '
        'optHemSweep3
        '
        Me.optHemSweep3.Location = New System.Drawing.Point(10, 94)
        Me.optHemSweep3.Name = "optHemSweep3"
        Me.optHemSweep3.Properties.Caption = "Tapered"
        Me.optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemSweep3.Properties.RadioGroupIndex = 1
        Me.optHemSweep3.Size = New System.Drawing.Size(79, 19)
        Me.optHemSweep3.TabIndex = 2
        Me.optHemSweep3.TabStop = False
        Me.optHemSweep3.Tag = "3"
        '
        'XtraScrollableControl55
        '
        Me.XtraScrollableControl55.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl55.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl55.Controls.Add(Me.optHemSweep2)
        Me.XtraScrollableControl55.Controls.Add(Me.optHemSweep1)
        Me.XtraScrollableControl55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl55.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl55.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl55.Name = "XtraScrollableControl55"
    End Sub

End Class
