Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        optFDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts1.Properties.Appearance.Options.UseFont = True
        optFDarts1.Properties.Caption = "Shoulder Princess"
        optFDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts1.Properties.RadioGroupIndex = 1
        optFDarts1.Size = New System.Drawing.Size(143, 20)
        optFDarts1.TabIndex = 1
        optFDarts1.TabStop = False
        optFDarts1.Tag = "1"
        '
        'optFDarts0
        '
        optFDarts0.EditValue = True
        optFDarts0.Location = New System.Drawing.Point(10, 10)
        optFDarts0.Name = "optFDarts0"
        optFDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts0.Properties.Appearance.Options.UseFont = True
        optFDarts0.Properties.Caption = "No Styleline"
        optFDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts0.Properties.RadioGroupIndex = 1
        optFDarts0.Size = New System.Drawing.Size(143, 20)
        optFDarts0.TabIndex = 0
        optFDarts0.Tag = "0"
        '
        'optFDarts14
        '
        optFDarts14.Location = New System.Drawing.Point(7, 306)
        optFDarts14.Name = "optFDarts14"
        optFDarts14.Properties.Caption = "Asymmetric"
        optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts14.Properties.RadioGroupIndex = 1
        optFDarts14.Size = New System.Drawing.Size(105, 19)
        optFDarts14.TabIndex = 17
        optFDarts14.TabStop = False
        optFDarts14.Tag = "14"
        '
        'GroupControl17
        '
        GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        GroupControl17.Appearance.Options.UseBackColor = True
        GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl17.AppearanceCaption.Options.UseFont = True
        GroupControl17.Controls.Add(XtraScrollableControl16)
        GroupControl17.Location = New System.Drawing.Point(206, 115)
        GroupControl17.Name = "GroupControl17"
        GroupControl17.Size = New System.Drawing.Size(150, 90)
        GroupControl17.TabIndex = 4
        GroupControl17.Text = "Back Torso Darts"
        '
        'XtraScrollableControl16
        '
        XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl16.Appearance.Options.UseBackColor = True
        XtraScrollableControl16.Controls.Add(optBTorsoDarts1)
        XtraScrollableControl16.Controls.Add(optBTorsoDarts0)
        XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl16.Name = "XtraScrollableControl16"
        XtraScrollableControl16.Size = New System.Drawing.Size(146, 65)
        XtraScrollableControl16.TabIndex = 0
        '
        'optBTorsoDarts1
        '
        optBTorsoDarts1.Location = New System.Drawing.Point(15, 31)
        optBTorsoDarts1.Name = "optBTorsoDarts1"
        optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts1.Properties.Caption = "1 Dart"
        optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBTorsoDarts1.Properties.RadioGroupIndex = 1
        optBTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts1.TabIndex = 1
        optBTorsoDarts1.TabStop = False
        optBTorsoDarts1.Tag = "1"
        '
        'optBTorsoDarts0
        '
        optBTorsoDarts0.EditValue = True
        optBTorsoDarts0.Location = New System.Drawing.Point(15, 5)
        optBTorsoDarts0.Name = "optBTorsoDarts0"
        optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        optBTorsoDarts0.Properties.Caption = "0 Darts"
        optBTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBTorsoDarts0.Properties.RadioGroupIndex = 1
        optBTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        optBTorsoDarts0.TabIndex = 0
        optBTorsoDarts0.Tag = "0"
        '
        'GroupControl16
        '
        GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        GroupControl16.Appearance.Options.UseBackColor = True
        GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl16.AppearanceCaption.Options.UseFont = True
        GroupControl16.Controls.Add(XtraScrollableControl15)
        GroupControl16.Location = New System.Drawing.Point(206, 17)
        GroupControl16.Name = "GroupControl16"
        GroupControl16.Size = New System.Drawing.Size(150, 90)
        GroupControl16.TabIndex = 3
        GroupControl16.Text = "Front Torso Darts"
        '
        'XtraScrollableControl15
        '
        XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl15.Appearance.Options.UseBackColor = True
        XtraScrollableControl15.Controls.Add(optFTorsoDarts1)
        XtraScrollableControl15.Controls.Add(optFTorsoDarts0)
        XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl15.Name = "XtraScrollableControl15"
        XtraScrollableControl15.Size = New System.Drawing.Size(146, 65)
        XtraScrollableControl15.TabIndex = 0
        '
        'optFTorsoDarts1
        '
        optFTorsoDarts1.Location = New System.Drawing.Point(15, 36)
        optFTorsoDarts1.Name = "optFTorsoDarts1"
        optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts1.Properties.Caption = "1 Dart"
        optFTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFTorsoDarts1.Properties.RadioGroupIndex = 1
        optFTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts1.TabIndex = 1
        optFTorsoDarts1.TabStop = False
        optFTorsoDarts1.Tag = "1"
        '
        'optFTorsoDarts0
        '
        optFTorsoDarts0.EditValue = True
        optFTorsoDarts0.Location = New System.Drawing.Point(15, 8)
        optFTorsoDarts0.Name = "optFTorsoDarts0"
        optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        optFTorsoDarts0.Properties.Caption = "0 Darts"
        optFTorsoDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFTorsoDarts0.Properties.RadioGroupIndex = 1
        optFTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        optFTorsoDarts0.TabIndex = 0
        optFTorsoDarts0.Tag = "0"
        '
        'tabSleeve
        '
        tabSleeve.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        tabSleeve.Appearance.Header.Options.UseFont = True
        tabSleeve.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        tabSleeve.Appearance.HeaderActive.Options.UseFont = True
        tabSleeve.AutoScroll = True
        tabSleeve.Controls.Add(GroupControl14)
        tabSleeve.Controls.Add(GroupControl13)
        tabSleeve.Controls.Add(grpSlvPlacket)
        tabSleeve.Controls.Add(grpSlvGodet)
        tabSleeve.Controls.Add(grpSlvLength)
        tabSleeve.Controls.Add(grpSlvHemShape)
        tabSleeve.Controls.Add(grpSlvUnderarm)
        tabSleeve.Controls.Add(grpSlvCap)
        tabSleeve.Controls.Add(grpSlvSettings)
        tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        tabSleeve.Name = "tabSleeve"
        tabSleeve.Size = New System.Drawing.Size(849, 706)
        tabSleeve.Text = "Sleeve"
        '
        'GroupControl14
        '
        GroupControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl14.Appearance.Options.UseFont = True
        GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl14.AppearanceCaption.Options.UseFont = True
        GroupControl14.Controls.Add(lstSleeveCuffs)
        GroupControl14.Location = New System.Drawing.Point(452, 10)
        GroupControl14.Name = "GroupControl14"
        GroupControl14.Size = New System.Drawing.Size(153, 504)
        GroupControl14.TabIndex = 365
        GroupControl14.Text = "Sleeve Cuffs"
        '
        'lstSleeveCuffs
        '
        lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveCuffs.Appearance.Options.UseBackColor = True
        lstSleeveCuffs.Appearance.Options.UseFont = True
        lstSleeveCuffs.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        lstSleeveCuffs.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveCuffs.AppearanceHighlight.Options.UseBackColor = True
        lstSleeveCuffs.AppearanceHighlight.Options.UseFont = True
        lstSleeveCuffs.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        lstSleeveCuffs.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveCuffs.AppearanceSelected.Options.UseBackColor = True
        lstSleeveCuffs.AppearanceSelected.Options.UseFont = True
        lstSleeveCuffs.Dock = System.Windows.Forms.DockStyle.Fill
        lstSleeveCuffs.ImageList = imgStyles
        lstSleeveCuffs.Location = New System.Drawing.Point(2, 23)
        lstSleeveCuffs.Name = "lstSleeveCuffs"
        lstSleeveCuffs.Size = New System.Drawing.Size(149, 479)
        lstSleeveCuffs.TabIndex = 361
        '
        'GroupControl13
        '
        GroupControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        GroupControl13.Appearance.Options.UseFont = True
        GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(lstSleeveStyles)
        GroupControl13.Location = New System.Drawing.Point(14, 10)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New System.Drawing.Size(149, 614)
        GroupControl13.TabIndex = 364
        GroupControl13.Text = "Sleeve Style"
        '
        'lstSleeveStyles
        '
        lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstSleeveStyles.Appearance.Options.UseBackColor = True
        lstSleeveStyles.Appearance.Options.UseFont = True
        lstSleeveStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        lstSleeveStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveStyles.AppearanceHighlight.Options.UseBackColor = True
        lstSleeveStyles.AppearanceHighlight.Options.UseFont = True
        lstSleeveStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        lstSleeveStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        lstSleeveStyles.AppearanceSelected.Options.UseBackColor = True
        lstSleeveStyles.AppearanceSelected.Options.UseFont = True
        lstSleeveStyles.Dock = System.Windows.Forms.DockStyle.Fill
        lstSleeveStyles.ImageList = imgStyles
        lstSleeveStyles.Location = New System.Drawing.Point(2, 23)
        lstSleeveStyles.Name = "lstSleeveStyles"
        lstSleeveStyles.Size = New System.Drawing.Size(145, 589)
        lstSleeveStyles.TabIndex = 361
        '
        'grpSlvPlacket
        '
        grpSlvPlacket.Appearance.BackColor = System.Drawing.Color.White
        grpSlvPlacket.Appearance.Options.UseBackColor = True
        grpSlvPlacket.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvPlacket.AppearanceCaption.Options.UseFont = True
        grpSlvPlacket.Controls.Add(XtraScrollableControl23)
        grpSlvPlacket.Location = New System.Drawing.Point(313, 213)
        grpSlvPlacket.Name = "grpSlvPlacket"
        grpSlvPlacket.Size = New System.Drawing.Size(124, 158)
        grpSlvPlacket.TabIndex = 20
        grpSlvPlacket.Text = "Plackets"
        '
        'XtraScrollableControl23
        '
        XtraScrollableControl23.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl23.Appearance.Options.UseBackColor = True
        XtraScrollableControl23.Controls.Add(optPlacket3)
        XtraScrollableControl23.Controls.Add(optPlacket2)
        XtraScrollableControl23.Controls.Add(optPlacket1)
        XtraScrollableControl23.Controls.Add(optPlacket0)
        XtraScrollableControl23.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl23.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl23.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl23.Name = "XtraScrollableControl23"
        XtraScrollableControl23.Size = New System.Drawing.Size(120, 133)
        XtraScrollableControl23.TabIndex = 0
        '
        'optPlacket3
        '
        optPlacket3.Enabled = False
        optPlacket3.Location = New System.Drawing.Point(6, 94)
        optPlacket3.Name = "optPlacket3"
        optPlacket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPlacket3.Properties.Appearance.Options.UseFont = True
        optPlacket3.Properties.Caption = "Facing"
        optPlacket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPlacket3.Properties.RadioGroupIndex = 1
        optPlacket3.Size = New System.Drawing.Size(102, 20)
        optPlacket3.TabIndex = 4
        optPlacket3.TabStop = False
        optPlacket3.Tag = "3"
        '
        'optPlacket2
        '
        optPlacket2.Enabled = False
        optPlacket2.Location = New System.Drawing.Point(7, 63)
        optPlacket2.Name = "optPlacket2"
        optPlacket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPlacket2.Properties.Appearance.Options.UseFont = True
        optPlacket2.Properties.Caption = "Bias Bound"
        optPlacket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPlacket2.Properties.RadioGroupIndex = 1
        optPlacket2.Size = New System.Drawing.Size(108, 20)
        optPlacket2.TabIndex = 2
        optPlacket2.TabStop = False
        optPlacket2.Tag = "2"
        '
        'optPlacket1
        '
        optPlacket1.Enabled = False
        optPlacket1.Location = New System.Drawing.Point(7, 35)
        optPlacket1.Name = "optPlacket1"
        optPlacket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPlacket1.Properties.Appearance.Options.UseFont = True
        optPlacket1.Properties.Caption = "Tailored"
        optPlacket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPlacket1.Properties.RadioGroupIndex = 1
        optPlacket1.Size = New System.Drawing.Size(108, 20)
        optPlacket1.TabIndex = 1
        optPlacket1.TabStop = False
        optPlacket1.Tag = "1"
        '
        'optPlacket0
        '
        optPlacket0.EditValue = True
        optPlacket0.Location = New System.Drawing.Point(7, 7)
        optPlacket0.Name = "optPlacket0"
        optPlacket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPlacket0.Properties.Appearance.Options.UseFont = True
        optPlacket0.Properties.Caption = "No Placket"
        optPlacket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPlacket0.Properties.RadioGroupIndex = 1
        optPlacket0.Size = New System.Drawing.Size(108, 20)
        optPlacket0.TabIndex = 0
        optPlacket0.Tag = "0"
        '
        'grpSlvGodet
        '
        grpSlvGodet.Appearance.BackColor = System.Drawing.Color.White
        grpSlvGodet.Appearance.Options.UseBackColor = True
        grpSlvGodet.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvGodet.AppearanceCaption.Options.UseFont = True
        grpSlvGodet.Controls.Add(XtraScrollableControl21)
        grpSlvGodet.Location = New System.Drawing.Point(313, 377)
        grpSlvGodet.Name = "grpSlvGodet"
        grpSlvGodet.Size = New System.Drawing.Size(124, 118)
        grpSlvGodet.TabIndex = 19
        grpSlvGodet.Text = "Godet Style"
        '
        'XtraScrollableControl21
        '
        XtraScrollableControl21.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl21.Appearance.Options.UseBackColor = True
        XtraScrollableControl21.Controls.Add(optSleeveGodet3)
        XtraScrollableControl21.Controls.Add(optSleeveGodet2)
        XtraScrollableControl21.Controls.Add(optSleeveGodet1)
        XtraScrollableControl21.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl21.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl21.Name = "XtraScrollableControl21"
        XtraScrollableControl21.Size = New System.Drawing.Size(120, 93)
        XtraScrollableControl21.TabIndex = 0
        '
        'optSleeveGodet3
        '
        optSleeveGodet3.Enabled = False
        optSleeveGodet3.Location = New System.Drawing.Point(10, 58)
        optSleeveGodet3.Name = "optSleeveGodet3"
        optSleeveGodet3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveGodet3.Properties.Appearance.Options.UseFont = True
        optSleeveGodet3.Properties.Caption = "Circle"
        optSleeveGodet3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveGodet3.Properties.RadioGroupIndex = 1
        optSleeveGodet3.Size = New System.Drawing.Size(95, 20)
        optSleeveGodet3.TabIndex = 2
        optSleeveGodet3.TabStop = False
        optSleeveGodet3.Tag = "3"
        '
        'optSleeveGodet2
        '
        optSleeveGodet2.Enabled = False
        optSleeveGodet2.Location = New System.Drawing.Point(10, 33)
        optSleeveGodet2.Name = "optSleeveGodet2"
        optSleeveGodet2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveGodet2.Properties.Appearance.Options.UseFont = True
        optSleeveGodet2.Properties.Caption = "Semi-Circle"
        optSleeveGodet2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveGodet2.Properties.RadioGroupIndex = 1
        optSleeveGodet2.Size = New System.Drawing.Size(95, 20)
        optSleeveGodet2.TabIndex = 1
        optSleeveGodet2.TabStop = False
        optSleeveGodet2.Tag = "2"
        '
        'optSleeveGodet1
        '
        optSleeveGodet1.EditValue = True
        optSleeveGodet1.Enabled = False
        optSleeveGodet1.Location = New System.Drawing.Point(10, 8)
        optSleeveGodet1.Name = "optSleeveGodet1"
        optSleeveGodet1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveGodet1.Properties.Appearance.Options.UseFont = True
        optSleeveGodet1.Properties.Caption = "Triangle"
        optSleeveGodet1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveGodet1.Properties.RadioGroupIndex = 1
        optSleeveGodet1.Size = New System.Drawing.Size(95, 20)
        optSleeveGodet1.TabIndex = 0
        optSleeveGodet1.Tag = "1"
        '
        'grpSlvLength
        '
        grpSlvLength.Appearance.BackColor = System.Drawing.Color.White
        grpSlvLength.Appearance.Options.UseBackColor = True
        grpSlvLength.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvLength.AppearanceCaption.Options.UseFont = True
        grpSlvLength.Controls.Add(XtraScrollableControl19)
        grpSlvLength.Location = New System.Drawing.Point(313, 17)
        grpSlvLength.Name = "grpSlvLength"
        grpSlvLength.Size = New System.Drawing.Size(124, 183)
        grpSlvLength.TabIndex = 17
        grpSlvLength.Text = "Length"
        '
        'XtraScrollableControl19
        '
        XtraScrollableControl19.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl19.Appearance.Options.UseBackColor = True
        XtraScrollableControl19.Controls.Add(chkDetachable)
        XtraScrollableControl19.Controls.Add(LabelControl1)
        XtraScrollableControl19.Controls.Add(optSlvLength4)
        XtraScrollableControl19.Controls.Add(optSlvLength3)
        XtraScrollableControl19.Controls.Add(optSlvLength2)
        XtraScrollableControl19.Controls.Add(optSlvLength1)
        XtraScrollableControl19.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl19.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl19.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl19.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl19.Name = "XtraScrollableControl19"
        XtraScrollableControl19.Size = New System.Drawing.Size(120, 158)
        XtraScrollableControl19.TabIndex = 0
        '
        'chkDetachable
        '
        chkDetachable.Enabled = False
        chkDetachable.Location = New System.Drawing.Point(8, 128)
        chkDetachable.Name = "chkDetachable"
        chkDetachable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkDetachable.Properties.Appearance.Options.UseFont = True
        chkDetachable.Properties.Caption = "Convertible"
        chkDetachable.Size = New System.Drawing.Size(98, 20)
        chkDetachable.TabIndex = 24
        '
        'LabelControl1
        '
        LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl1.Appearance.Options.UseBackColor = True
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl1.Location = New System.Drawing.Point(10, 115)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New System.Drawing.Size(87, 2)
        LabelControl1.TabIndex = 22
        '
        'optSlvLength4
        '
        optSlvLength4.EditValue = True
        optSlvLength4.Enabled = False
        optSlvLength4.Location = New System.Drawing.Point(5, 83)
        optSlvLength4.Name = "optSlvLength4"
        optSlvLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSlvLength4.Properties.Appearance.Options.UseFont = True
        optSlvLength4.Properties.Caption = "Wrist"
        optSlvLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSlvLength4.Properties.RadioGroupIndex = 1
        optSlvLength4.Size = New System.Drawing.Size(90, 20)
        optSlvLength4.TabIndex = 6
        optSlvLength4.Tag = "4"
        '
        'optSlvLength3
        '
        optSlvLength3.Enabled = False
        optSlvLength3.Location = New System.Drawing.Point(5, 58)
        optSlvLength3.Name = "optSlvLength3"
        optSlvLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSlvLength3.Properties.Appearance.Options.UseFont = True
        optSlvLength3.Properties.Caption = "Three Qtr"
        optSlvLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSlvLength3.Properties.RadioGroupIndex = 1
        optSlvLength3.Size = New System.Drawing.Size(90, 20)
        optSlvLength3.TabIndex = 2
        optSlvLength3.TabStop = False
        optSlvLength3.Tag = "3"
        '
        'optSlvLength2
        '
        optSlvLength2.Enabled = False
        optSlvLength2.Location = New System.Drawing.Point(5, 33)
        optSlvLength2.Name = "optSlvLength2"
        optSlvLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSlvLength2.Properties.Appearance.Options.UseFont = True
        optSlvLength2.Properties.Caption = "Elbow"
        optSlvLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSlvLength2.Properties.RadioGroupIndex = 1
        optSlvLength2.Size = New System.Drawing.Size(90, 20)
        optSlvLength2.TabIndex = 1
        optSlvLength2.TabStop = False
        optSlvLength2.Tag = "2"
        '
        'optSlvLength1
        '
        optSlvLength1.Enabled = False
        optSlvLength1.Location = New System.Drawing.Point(5, 8)
        optSlvLength1.Name = "optSlvLength1"
        optSlvLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSlvLength1.Properties.Appearance.Options.UseFont = True
        optSlvLength1.Properties.Caption = "Short"
        optSlvLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSlvLength1.Properties.RadioGroupIndex = 1
        optSlvLength1.Size = New System.Drawing.Size(90, 20)
        optSlvLength1.TabIndex = 0
        optSlvLength1.TabStop = False
        optSlvLength1.Tag = "1"
        '
        'grpSlvHemShape
        '
        grpSlvHemShape.Appearance.BackColor = System.Drawing.Color.White
        grpSlvHemShape.Appearance.Options.UseBackColor = True
        grpSlvHemShape.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvHemShape.AppearanceCaption.Options.UseFont = True
        grpSlvHemShape.Controls.Add(XtraScrollableControl18)
        grpSlvHemShape.Location = New System.Drawing.Point(179, 255)
        grpSlvHemShape.Name = "grpSlvHemShape"
        grpSlvHemShape.Size = New System.Drawing.Size(116, 240)
        grpSlvHemShape.TabIndex = 16
        grpSlvHemShape.Text = "Hemline"
        '
        'XtraScrollableControl18
        '
        XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl18.Appearance.Options.UseBackColor = True
        XtraScrollableControl18.Controls.Add(optSleeveHemShape7)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape8)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape6)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape5)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape4)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape3)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape2)
        XtraScrollableControl18.Controls.Add(optSleeveHemShape1)
        XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl18.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl18.Name = "XtraScrollableControl18"
        XtraScrollableControl18.Size = New System.Drawing.Size(112, 215)
        XtraScrollableControl18.TabIndex = 0
        '
        'optSleeveHemShape7
        '
        optSleeveHemShape7.Enabled = False
        optSleeveHemShape7.Location = New System.Drawing.Point(8, 183)
        optSleeveHemShape7.Name = "optSleeveHemShape7"
        optSleeveHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape7.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape7.Properties.Caption = "Godet"
        optSleeveHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape7.Properties.RadioGroupIndex = 1
        optSleeveHemShape7.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape7.TabIndex = 10
        optSleeveHemShape7.TabStop = False
        optSleeveHemShape7.Tag = "7"
        '
        'optSleeveHemShape8
        '
        optSleeveHemShape8.Enabled = False
        optSleeveHemShape8.Location = New System.Drawing.Point(8, 158)
        optSleeveHemShape8.Name = "optSleeveHemShape8"
        optSleeveHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape8.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape8.Properties.Caption = "Wing Tip"
        optSleeveHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape8.Properties.RadioGroupIndex = 1
        optSleeveHemShape8.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape8.TabIndex = 9
        optSleeveHemShape8.TabStop = False
        optSleeveHemShape8.Tag = "8"
        '
        'optSleeveHemShape6
        '
        optSleeveHemShape6.Enabled = False
        optSleeveHemShape6.Location = New System.Drawing.Point(8, 133)
        optSleeveHemShape6.Name = "optSleeveHemShape6"
        optSleeveHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape6.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape6.Properties.Caption = "Pointed"
        optSleeveHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape6.Properties.RadioGroupIndex = 1
        optSleeveHemShape6.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape6.TabIndex = 8
        optSleeveHemShape6.TabStop = False
        optSleeveHemShape6.Tag = "6"
        '
        'optSleeveHemShape5
        '
        optSleeveHemShape5.Enabled = False
        optSleeveHemShape5.Location = New System.Drawing.Point(8, 108)
        optSleeveHemShape5.Name = "optSleeveHemShape5"
        optSleeveHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape5.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape5.Properties.Caption = "Notched"
        optSleeveHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape5.Properties.RadioGroupIndex = 1
        optSleeveHemShape5.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape5.TabIndex = 7
        optSleeveHemShape5.TabStop = False
        optSleeveHemShape5.Tag = "5"
        '
        'optSleeveHemShape4
        '
        optSleeveHemShape4.Enabled = False
        optSleeveHemShape4.Location = New System.Drawing.Point(8, 83)
        optSleeveHemShape4.Name = "optSleeveHemShape4"
        optSleeveHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape4.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape4.Properties.Caption = "Pleated"
        optSleeveHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape4.Properties.RadioGroupIndex = 1
        optSleeveHemShape4.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape4.TabIndex = 6
        optSleeveHemShape4.TabStop = False
        optSleeveHemShape4.Tag = "4"
        '
        'optSleeveHemShape3
        '
        optSleeveHemShape3.Enabled = False
        optSleeveHemShape3.Location = New System.Drawing.Point(8, 58)
        optSleeveHemShape3.Name = "optSleeveHemShape3"
        optSleeveHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape3.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape3.Properties.Caption = "Gathered"
        optSleeveHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape3.Properties.RadioGroupIndex = 1
        optSleeveHemShape3.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape3.TabIndex = 2
        optSleeveHemShape3.TabStop = False
        optSleeveHemShape3.Tag = "3"
        '
        'optSleeveHemShape2
        '
        optSleeveHemShape2.Enabled = False
        optSleeveHemShape2.Location = New System.Drawing.Point(8, 33)
        optSleeveHemShape2.Name = "optSleeveHemShape2"
        optSleeveHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape2.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape2.Properties.Caption = "Curved"
        optSleeveHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape2.Properties.RadioGroupIndex = 1
        optSleeveHemShape2.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape2.TabIndex = 1
        optSleeveHemShape2.TabStop = False
        optSleeveHemShape2.Tag = "2"
        '
        'optSleeveHemShape1
        '
        optSleeveHemShape1.EditValue = True
        optSleeveHemShape1.Enabled = False
        optSleeveHemShape1.Location = New System.Drawing.Point(8, 8)
        optSleeveHemShape1.Name = "optSleeveHemShape1"
        optSleeveHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optSleeveHemShape1.Properties.Appearance.Options.UseFont = True
        optSleeveHemShape1.Properties.Caption = "Straight"
        optSleeveHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optSleeveHemShape1.Properties.RadioGroupIndex = 1
        optSleeveHemShape1.Size = New System.Drawing.Size(90, 20)
        optSleeveHemShape1.TabIndex = 0
        optSleeveHemShape1.Tag = "1"
        '
        'grpSlvUnderarm
        '
        grpSlvUnderarm.Appearance.BackColor = System.Drawing.Color.White
        grpSlvUnderarm.Appearance.Options.UseBackColor = True
        grpSlvUnderarm.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSlvUnderarm.AppearanceCaption.Options.UseFont = True
        grpSlvUnderarm.Controls.Add(XtraScrollableControl14)
        grpSlvUnderarm.Location = New System.Drawing.Point(179, 10)
        grpSlvUnderarm.Name = "grpSlvUnderarm"
        grpSlvUnderarm.Size = New System.Drawing.Size(116, 235)
        grpSlvUnderarm.TabIndex = 14
        grpSlvUnderarm.Text = "Underarm"
        '
        'XtraScrollableControl14
        '
        XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl14.Appearance.Options.UseBackColor = True
        XtraScrollableControl14.Controls.Add(chkSleeveGusset)
        XtraScrollableControl14.Controls.Add(LabelControl35)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam6)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam5)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam4)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam3)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam2)
        XtraScrollableControl14.Controls.Add(optUnderarmSeam1)
        XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl14.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl14.Name = "XtraScrollableControl14"
        XtraScrollableControl14.Size = New System.Drawing.Size(112, 210)
        XtraScrollableControl14.TabIndex = 0
        '
        'chkSleeveGusset
        '
        chkSleeveGusset.Location = New System.Drawing.Point(10, 177)
        chkSleeveGusset.Name = "chkSleeveGusset"
        chkSleeveGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSleeveGusset.Properties.Appearance.Options.UseFont = True
        chkSleeveGusset.Properties.Caption = "Gusset"
        chkSleeveGusset.Size = New System.Drawing.Size(90, 20)
        chkSleeveGusset.TabIndex = 18
        '
        'LabelControl35
        '
        LabelControl35.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl35.Appearance.Options.UseBackColor = True
        LabelControl35.Appearance.Options.UseFont = True
        LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl35.Location = New System.Drawing.Point(5, 166)
        LabelControl35.Name = "LabelControl35"
        LabelControl35.Size = New System.Drawing.Size(87, 2)
        LabelControl35.TabIndex = 19
        '
        'optUnderarmSeam6
        '
        optUnderarmSeam6.Enabled = False
        optUnderarmSeam6.Location = New System.Drawing.Point(8, 135)
        optUnderarmSeam6.Name = "optUnderarmSeam6"
        optUnderarmSeam6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam6.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam6.Properties.Caption = "Flared"
        optUnderarmSeam6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam6.Properties.RadioGroupIndex = 1
        optUnderarmSeam6.Size = New System.Drawing.Size(90, 20)
        optUnderarmSeam6.TabIndex = 8
        optUnderarmSeam6.TabStop = False
        optUnderarmSeam6.Tag = "6"
        '
        'optUnderarmSeam5
        '
        optUnderarmSeam5.Enabled = False
        optUnderarmSeam5.Location = New System.Drawing.Point(8, 110)
        optUnderarmSeam5.Name = "optUnderarmSeam5"
        optUnderarmSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optUnderarmSeam5.Properties.Appearance.Options.UseFont = True
        optUnderarmSeam5.Properties.Caption = "Elbow Dart"
        optUnderarmSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optUnderarmSeam5.Properties.RadioGroupIndex = 1
        optUnderarmSeam5.Size = New System.Drawing.Size(90, 20)
    End Sub

End Class
