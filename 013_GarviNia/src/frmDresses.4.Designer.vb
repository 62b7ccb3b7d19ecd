Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        optBDarts9.Size = New System.Drawing.Size(150, 20)
        optBDarts9.TabIndex = 7
        optBDarts9.TabStop = False
        optBDarts9.Tag = "9"
        '
        'optBDarts6
        '
        optBDarts6.Location = New System.Drawing.Point(13, 212)
        optBDarts6.Name = "optBDarts6"
        optBDarts6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDarts6.Properties.Appearance.Options.UseFont = True
        optBDarts6.Properties.Caption = "Armscye Princess"
        optBDarts6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDarts6.Properties.RadioGroupIndex = 1
        optBDarts6.Size = New System.Drawing.Size(150, 20)
        optBDarts6.TabIndex = 4
        optBDarts6.TabStop = False
        optBDarts6.Tag = "6"
        '
        'optBDarts7
        '
        optBDarts7.Location = New System.Drawing.Point(13, 238)
        optBDarts7.Name = "optBDarts7"
        optBDarts7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDarts7.Properties.Appearance.Options.UseFont = True
        optBDarts7.Properties.Caption = "Neckline Princess"
        optBDarts7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDarts7.Properties.RadioGroupIndex = 1
        optBDarts7.Size = New System.Drawing.Size(150, 20)
        optBDarts7.TabIndex = 5
        optBDarts7.TabStop = False
        optBDarts7.Tag = "7"
        '
        'optBDarts3
        '
        optBDarts3.Location = New System.Drawing.Point(13, 108)
        optBDarts3.Name = "optBDarts3"
        optBDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDarts3.Properties.Appearance.Options.UseFont = True
        optBDarts3.Properties.Caption = "Armscye"
        optBDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDarts3.Properties.RadioGroupIndex = 1
        optBDarts3.Size = New System.Drawing.Size(150, 20)
        optBDarts3.TabIndex = 6
        optBDarts3.TabStop = False
        optBDarts3.Tag = "3"
        '
        'grpBDartStyle
        '
        grpBDartStyle.Appearance.BackColor = System.Drawing.Color.White
        grpBDartStyle.Appearance.Options.UseBackColor = True
        grpBDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpBDartStyle.AppearanceCaption.Options.UseFont = True
        grpBDartStyle.Controls.Add(optBDartStyle2)
        grpBDartStyle.Controls.Add(optBDartStyle0)
        grpBDartStyle.Controls.Add(optBDartStyle1)
        grpBDartStyle.Location = New System.Drawing.Point(206, 451)
        grpBDartStyle.Name = "grpBDartStyle"
        grpBDartStyle.Size = New System.Drawing.Size(173, 117)
        grpBDartStyle.TabIndex = 66
        grpBDartStyle.Text = "Back Dart Style"
        '
        'optBDartStyle2
        '
        optBDartStyle2.Location = New System.Drawing.Point(13, 85)
        optBDartStyle2.Name = "optBDartStyle2"
        optBDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDartStyle2.Properties.Appearance.Options.UseFont = True
        optBDartStyle2.Properties.Caption = "Gathers"
        optBDartStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDartStyle2.Properties.RadioGroupIndex = 1
        optBDartStyle2.Size = New System.Drawing.Size(101, 20)
        optBDartStyle2.TabIndex = 5
        optBDartStyle2.TabStop = False
        optBDartStyle2.Tag = "2"
        '
        'optBDartStyle0
        '
        optBDartStyle0.EditValue = True
        optBDartStyle0.Location = New System.Drawing.Point(13, 35)
        optBDartStyle0.Name = "optBDartStyle0"
        optBDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDartStyle0.Properties.Appearance.Options.UseFont = True
        optBDartStyle0.Properties.Caption = "Straight"
        optBDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDartStyle0.Properties.RadioGroupIndex = 1
        optBDartStyle0.Size = New System.Drawing.Size(105, 20)
        optBDartStyle0.TabIndex = 3
        optBDartStyle0.Tag = "0"
        '
        'optBDartStyle1
        '
        optBDartStyle1.Location = New System.Drawing.Point(12, 60)
        optBDartStyle1.Name = "optBDartStyle1"
        optBDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBDartStyle1.Properties.Appearance.Options.UseFont = True
        optBDartStyle1.Properties.Caption = "Curved"
        optBDartStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBDartStyle1.Properties.RadioGroupIndex = 1
        optBDartStyle1.Size = New System.Drawing.Size(105, 20)
        optBDartStyle1.TabIndex = 4
        optBDartStyle1.TabStop = False
        optBDartStyle1.Tag = "1"
        '
        'grpUFDarts
        '
        grpUFDarts.Appearance.BackColor = System.Drawing.Color.White
        grpUFDarts.Appearance.Options.UseBackColor = True
        grpUFDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpUFDarts.AppearanceCaption.Options.UseFont = True
        grpUFDarts.Controls.Add(optFDarts15)
        grpUFDarts.Controls.Add(optFDarts0)
        grpUFDarts.Controls.Add(optFDarts6)
        grpUFDarts.Controls.Add(optFDarts10)
        grpUFDarts.Controls.Add(optFDarts2)
        grpUFDarts.Controls.Add(optFDarts7)
        grpUFDarts.Controls.Add(optFDarts14)
        grpUFDarts.Controls.Add(optFDarts1)
        grpUFDarts.Controls.Add(optFDarts8)
        grpUFDarts.Controls.Add(optFDarts11)
        grpUFDarts.Controls.Add(optFDarts3)
        grpUFDarts.Controls.Add(optFDarts4)
        grpUFDarts.Controls.Add(optFDarts16)
        grpUFDarts.Controls.Add(optFDarts5)
        grpUFDarts.Controls.Add(optFDarts9)
        grpUFDarts.Controls.Add(optFDarts13)
        grpUFDarts.Controls.Add(optFDarts12)
        grpUFDarts.Location = New System.Drawing.Point(19, 13)
        grpUFDarts.Name = "grpUFDarts"
        grpUFDarts.Size = New System.Drawing.Size(169, 477)
        grpUFDarts.TabIndex = 10
        grpUFDarts.Text = "Front Darts"
        '
        'optFDarts15
        '
        optFDarts15.Location = New System.Drawing.Point(14, 429)
        optFDarts15.Name = "optFDarts15"
        optFDarts15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts15.Properties.Appearance.Options.UseFont = True
        optFDarts15.Properties.Caption = "Intersecting"
        optFDarts15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts15.Properties.RadioGroupIndex = 1
        optFDarts15.Size = New System.Drawing.Size(141, 20)
        optFDarts15.TabIndex = 68
        optFDarts15.TabStop = False
        optFDarts15.Tag = "15"
        '
        'optFDarts0
        '
        optFDarts0.Location = New System.Drawing.Point(14, 30)
        optFDarts0.Name = "optFDarts0"
        optFDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts0.Properties.Appearance.Options.UseFont = True
        optFDarts0.Properties.Caption = "No Darts"
        optFDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts0.Properties.RadioGroupIndex = 1
        optFDarts0.Size = New System.Drawing.Size(141, 20)
        optFDarts0.TabIndex = 0
        optFDarts0.TabStop = False
        optFDarts0.Tag = "0"
        '
        'optFDarts6
        '
        optFDarts6.Location = New System.Drawing.Point(14, 205)
        optFDarts6.Name = "optFDarts6"
        optFDarts6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts6.Properties.Appearance.Options.UseFont = True
        optFDarts6.Properties.Caption = "Neckline"
        optFDarts6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts6.Properties.RadioGroupIndex = 1
        optFDarts6.Size = New System.Drawing.Size(141, 20)
        optFDarts6.TabIndex = 3
        optFDarts6.TabStop = False
        optFDarts6.Tag = "6"
        '
        'optFDarts10
        '
        optFDarts10.Location = New System.Drawing.Point(13, 356)
        optFDarts10.Name = "optFDarts10"
        optFDarts10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts10.Properties.Appearance.Options.UseFont = True
        optFDarts10.Properties.Caption = "Panel Styleline"
        optFDarts10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts10.Properties.RadioGroupIndex = 1
        optFDarts10.Size = New System.Drawing.Size(142, 20)
        optFDarts10.TabIndex = 67
        optFDarts10.TabStop = False
        optFDarts10.Tag = "10"
        '
        'optFDarts2
        '
        optFDarts2.Location = New System.Drawing.Point(14, 105)
        optFDarts2.Name = "optFDarts2"
        optFDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts2.Properties.Appearance.Options.UseFont = True
        optFDarts2.Properties.Caption = "French"
        optFDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts2.Properties.RadioGroupIndex = 1
        optFDarts2.Size = New System.Drawing.Size(141, 20)
        optFDarts2.TabIndex = 2
        optFDarts2.TabStop = False
        optFDarts2.Tag = "2"
        '
        'optFDarts7
        '
        optFDarts7.Location = New System.Drawing.Point(14, 230)
        optFDarts7.Name = "optFDarts7"
        optFDarts7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts7.Properties.Appearance.Options.UseFont = True
        optFDarts7.Properties.Caption = "Center Front"
        optFDarts7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts7.Properties.RadioGroupIndex = 1
        optFDarts7.Size = New System.Drawing.Size(141, 20)
        optFDarts7.TabIndex = 4
        optFDarts7.TabStop = False
        optFDarts7.Tag = "7"
        '
        'optFDarts14
        '
        optFDarts14.Location = New System.Drawing.Point(14, 404)
        optFDarts14.Name = "optFDarts14"
        optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts14.Properties.Appearance.Options.UseFont = True
        optFDarts14.Properties.Caption = "Asymmetric"
        optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts14.Properties.RadioGroupIndex = 1
        optFDarts14.Size = New System.Drawing.Size(141, 20)
        optFDarts14.TabIndex = 67
        optFDarts14.TabStop = False
        optFDarts14.Tag = "14"
        '
        'optFDarts1
        '
        optFDarts1.EditValue = True
        optFDarts1.Location = New System.Drawing.Point(14, 55)
        optFDarts1.Name = "optFDarts1"
        optFDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts1.Properties.Appearance.Options.UseFont = True
        optFDarts1.Properties.Caption = "Side"
        optFDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts1.Properties.RadioGroupIndex = 1
        optFDarts1.Size = New System.Drawing.Size(141, 20)
        optFDarts1.TabIndex = 1
        optFDarts1.Tag = "1"
        '
        'optFDarts8
        '
        optFDarts8.Location = New System.Drawing.Point(14, 255)
        optFDarts8.Name = "optFDarts8"
        optFDarts8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts8.Properties.Appearance.Options.UseFont = True
        optFDarts8.Properties.Caption = "Shoulder Princess"
        optFDarts8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts8.Properties.RadioGroupIndex = 1
        optFDarts8.Size = New System.Drawing.Size(141, 20)
        optFDarts8.TabIndex = 5
        optFDarts8.TabStop = False
        optFDarts8.Tag = "8"
        '
        'optFDarts11
        '
        optFDarts11.Location = New System.Drawing.Point(14, 380)
        optFDarts11.Name = "optFDarts11"
        optFDarts11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts11.Properties.Appearance.Options.UseFont = True
        optFDarts11.Properties.Caption = "Blouson"
        optFDarts11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts11.Properties.RadioGroupIndex = 1
        optFDarts11.Size = New System.Drawing.Size(141, 20)
        optFDarts11.TabIndex = 16
        optFDarts11.TabStop = False
        optFDarts11.Tag = "11"
        '
        'optFDarts3
        '
        optFDarts3.Location = New System.Drawing.Point(14, 130)
        optFDarts3.Name = "optFDarts3"
        optFDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts3.Properties.Appearance.Options.UseFont = True
        optFDarts3.Properties.Caption = "Waist"
        optFDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts3.Properties.RadioGroupIndex = 1
        optFDarts3.Size = New System.Drawing.Size(141, 20)
        optFDarts3.TabIndex = 6
        optFDarts3.TabStop = False
        optFDarts3.Tag = "3"
        '
        'optFDarts4
        '
        optFDarts4.Location = New System.Drawing.Point(14, 155)
        optFDarts4.Name = "optFDarts4"
        optFDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts4.Properties.Appearance.Options.UseFont = True
        optFDarts4.Properties.Caption = "Shoulder"
        optFDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts4.Properties.RadioGroupIndex = 1
        optFDarts4.Size = New System.Drawing.Size(141, 20)
        optFDarts4.TabIndex = 7
        optFDarts4.TabStop = False
        optFDarts4.Tag = "4"
        '
        'optFDarts16
        '
        optFDarts16.Location = New System.Drawing.Point(14, 80)
        optFDarts16.Name = "optFDarts16"
        optFDarts16.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts16.Properties.Appearance.Options.UseFont = True
        optFDarts16.Properties.Caption = "Side/Waist"
        optFDarts16.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts16.Properties.RadioGroupIndex = 1
        optFDarts16.Size = New System.Drawing.Size(141, 20)
        optFDarts16.TabIndex = 16
        optFDarts16.TabStop = False
        optFDarts16.Tag = "16"
        '
        'optFDarts5
        '
        optFDarts5.Location = New System.Drawing.Point(14, 180)
        optFDarts5.Name = "optFDarts5"
        optFDarts5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts5.Properties.Appearance.Options.UseFont = True
        optFDarts5.Properties.Caption = "Armscye"
        optFDarts5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts5.Properties.RadioGroupIndex = 1
        optFDarts5.Size = New System.Drawing.Size(141, 20)
        optFDarts5.TabIndex = 8
        optFDarts5.TabStop = False
        optFDarts5.Tag = "5"
        '
        'optFDarts9
        '
        optFDarts9.Location = New System.Drawing.Point(14, 280)
        optFDarts9.Name = "optFDarts9"
        optFDarts9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts9.Properties.Appearance.Options.UseFont = True
        optFDarts9.Properties.Caption = "Armscye Princess"
        optFDarts9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts9.Properties.RadioGroupIndex = 1
        optFDarts9.Size = New System.Drawing.Size(141, 20)
        optFDarts9.TabIndex = 9
        optFDarts9.TabStop = False
        optFDarts9.Tag = "9"
        '
        'optFDarts13
        '
        optFDarts13.Location = New System.Drawing.Point(14, 330)
        optFDarts13.Name = "optFDarts13"
        optFDarts13.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts13.Properties.Appearance.Options.UseFont = True
        optFDarts13.Properties.Caption = "Princess Panel"
        optFDarts13.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts13.Properties.RadioGroupIndex = 1
        optFDarts13.Size = New System.Drawing.Size(141, 20)
        optFDarts13.TabIndex = 14
        optFDarts13.TabStop = False
        optFDarts13.Tag = "13"
        '
        'optFDarts12
        '
        optFDarts12.Location = New System.Drawing.Point(14, 305)
        optFDarts12.Name = "optFDarts12"
        optFDarts12.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts12.Properties.Appearance.Options.UseFont = True
        optFDarts12.Properties.Caption = "Neckline Princess"
        optFDarts12.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts12.Properties.RadioGroupIndex = 1
        optFDarts12.Size = New System.Drawing.Size(141, 20)
        optFDarts12.TabIndex = 10
        optFDarts12.TabStop = False
        optFDarts12.Tag = "12"
        '
        'grpFDartStyle
        '
        grpFDartStyle.Appearance.BackColor = System.Drawing.Color.White
        grpFDartStyle.Appearance.Options.UseBackColor = True
        grpFDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpFDartStyle.AppearanceCaption.Options.UseFont = True
        grpFDartStyle.Controls.Add(optFDartStyle2)
        grpFDartStyle.Controls.Add(optFDartStyle0)
        grpFDartStyle.Controls.Add(optFDartStyle1)
        grpFDartStyle.Location = New System.Drawing.Point(206, 322)
        grpFDartStyle.Name = "grpFDartStyle"
        grpFDartStyle.Size = New System.Drawing.Size(173, 117)
        grpFDartStyle.TabIndex = 65
        grpFDartStyle.Text = "Front Dart Style"
        '
        'optFDartStyle2
        '
        optFDartStyle2.Location = New System.Drawing.Point(12, 80)
        optFDartStyle2.Name = "optFDartStyle2"
        optFDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDartStyle2.Properties.Appearance.Options.UseFont = True
        optFDartStyle2.Properties.Caption = "Gathers"
        optFDartStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDartStyle2.Properties.RadioGroupIndex = 1
        optFDartStyle2.Size = New System.Drawing.Size(105, 20)
        optFDartStyle2.TabIndex = 5
        optFDartStyle2.TabStop = False
        optFDartStyle2.Tag = "2"
        '
        'optFDartStyle0
        '
        optFDartStyle0.EditValue = True
        optFDartStyle0.Location = New System.Drawing.Point(13, 30)
        optFDartStyle0.Name = "optFDartStyle0"
        optFDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDartStyle0.Properties.Appearance.Options.UseFont = True
        optFDartStyle0.Properties.Caption = "Straight"
        optFDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDartStyle0.Properties.RadioGroupIndex = 1
        optFDartStyle0.Size = New System.Drawing.Size(105, 20)
        optFDartStyle0.TabIndex = 3
        optFDartStyle0.Tag = "0"
        '
        'optFDartStyle1
        '
        optFDartStyle1.Location = New System.Drawing.Point(13, 55)
        optFDartStyle1.Name = "optFDartStyle1"
        optFDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDartStyle1.Properties.Appearance.Options.UseFont = True
        optFDartStyle1.Properties.Caption = "Curved"
        optFDartStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDartStyle1.Properties.RadioGroupIndex = 1
        optFDartStyle1.Size = New System.Drawing.Size(105, 20)
        optFDartStyle1.TabIndex = 4
        optFDartStyle1.TabStop = False
        optFDartStyle1.Tag = "1"
        '
        'GroupControl3
        '
        GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        GroupControl3.Appearance.Options.UseBackColor = True
        GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl3.AppearanceCaption.Options.UseFont = True
        GroupControl3.Controls.Add(chkBWaistPleats)
        GroupControl3.Controls.Add(chkFWaistPleats)
        GroupControl3.Location = New System.Drawing.Point(391, 376)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New System.Drawing.Size(160, 112)
        GroupControl3.TabIndex = 64
        GroupControl3.Text = "Waist Pleats"
        '
        'chkBWaistPleats
        '
        chkBWaistPleats.Location = New System.Drawing.Point(19, 70)
        chkBWaistPleats.Name = "chkBWaistPleats"
        chkBWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBWaistPleats.Properties.Appearance.Options.UseFont = True
        chkBWaistPleats.Properties.Caption = "Back Waist"
        chkBWaistPleats.Size = New System.Drawing.Size(108, 20)
        chkBWaistPleats.TabIndex = 1
        '
        'chkFWaistPleats
        '
        chkFWaistPleats.Location = New System.Drawing.Point(19, 34)
        chkFWaistPleats.Name = "chkFWaistPleats"
        chkFWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkFWaistPleats.Properties.Appearance.Options.UseFont = True
        chkFWaistPleats.Properties.Caption = "Front Waist"
        chkFWaistPleats.Size = New System.Drawing.Size(105, 20)
        chkFWaistPleats.TabIndex = 0
        '
        'GroupControl37
        '
        GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        GroupControl37.Appearance.Options.UseBackColor = True
        GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl37.AppearanceCaption.Options.UseFont = True
        GroupControl37.Controls.Add(cmbBTorsoDartPos)
        GroupControl37.Controls.Add(cmbDartPtVert)
        GroupControl37.Controls.Add(LabelControl50)
        GroupControl37.Controls.Add(LabelControl39)
        GroupControl37.Controls.Add(LabelControl49)
        GroupControl37.Controls.Add(cmbDartPtHorz)
        GroupControl37.Controls.Add(cmbShoulderDartPos)
        GroupControl37.Controls.Add(LabelControl43)
        GroupControl37.Controls.Add(LabelControl41)
        GroupControl37.Controls.Add(LabelControl40)
        GroupControl37.Location = New System.Drawing.Point(568, 327)
        GroupControl37.Name = "GroupControl37"
        GroupControl37.Size = New System.Drawing.Size(206, 201)
        GroupControl37.TabIndex = 63
        GroupControl37.Text = "Dart Position"
        '
        'cmbBTorsoDartPos
        '
        cmbBTorsoDartPos.Location = New System.Drawing.Point(127, 156)
        cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBTorsoDartPos.Properties.DropDownRows = 15
        cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBTorsoDartPos.Size = New System.Drawing.Size(63, 22)
        cmbBTorsoDartPos.TabIndex = 42
        '
        'cmbDartPtVert
        '
        cmbDartPtVert.Location = New System.Drawing.Point(127, 33)
        cmbDartPtVert.Name = "cmbDartPtVert"
        cmbDartPtVert.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartPtVert.Properties.Appearance.Options.UseFont = True
        cmbDartPtVert.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartPtVert.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartPtVert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartPtVert.Properties.DropDownRows = 15
        cmbDartPtVert.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartPtVert.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartPtVert.Size = New System.Drawing.Size(63, 22)
        cmbDartPtVert.TabIndex = 34
        '
        'LabelControl50
        '
        LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl50.Appearance.Options.UseFont = True
        LabelControl50.Location = New System.Drawing.Point(15, 37)
        LabelControl50.Name = "LabelControl50"
        LabelControl50.Size = New System.Drawing.Size(86, 16)
        LabelControl50.TabIndex = 28
        LabelControl50.Text = "Dart Pt Vert:"
        '
        'LabelControl39
        '
        LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.Location = New System.Drawing.Point(16, 160)
        LabelControl39.Name = "LabelControl39"
        LabelControl39.Size = New System.Drawing.Size(90, 16)
        LabelControl39.TabIndex = 41
        LabelControl39.Text = "1st Back Dart"
        '
        'LabelControl49
        '
        LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl49.Appearance.Options.UseFont = True
        LabelControl49.Location = New System.Drawing.Point(15, 63)
        LabelControl49.Name = "LabelControl49"
        LabelControl49.Size = New System.Drawing.Size(87, 16)
        LabelControl49.TabIndex = 29
        LabelControl49.Text = "Dart Pt Horz:"
        '
        'cmbDartPtHorz
        '
        cmbDartPtHorz.Location = New System.Drawing.Point(127, 59)
        cmbDartPtHorz.Name = "cmbDartPtHorz"
        cmbDartPtHorz.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartPtHorz.Properties.Appearance.Options.UseFont = True
        cmbDartPtHorz.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartPtHorz.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartPtHorz.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartPtHorz.Properties.DropDownRows = 15
        cmbDartPtHorz.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartPtHorz.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartPtHorz.Size = New System.Drawing.Size(63, 22)
        cmbDartPtHorz.TabIndex = 35
        '
        'cmbShoulderDartPos
        '
        cmbShoulderDartPos.Location = New System.Drawing.Point(128, 107)
        cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
        cmbShoulderDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbShoulderDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderDartPos.Properties.DropDownRows = 15
        cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderDartPos.Size = New System.Drawing.Size(63, 22)
        cmbShoulderDartPos.TabIndex = 40
        '
        'LabelControl43
        '
        LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl43.Location = New System.Drawing.Point(37, 94)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New System.Drawing.Size(122, 2)
        LabelControl43.TabIndex = 38
        '
        'LabelControl41
        '
        LabelControl41.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl41.Appearance.Options.UseBackColor = True
        LabelControl41.Appearance.Options.UseFont = True
        LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl41.Location = New System.Drawing.Point(37, 144)
        LabelControl41.Name = "LabelControl41"
        LabelControl41.Size = New System.Drawing.Size(122, 2)
        LabelControl41.TabIndex = 38
        '
        'LabelControl40
        '
        LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl40.Appearance.Options.UseFont = True
        LabelControl40.Location = New System.Drawing.Point(16, 111)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New System.Drawing.Size(96, 16)
        LabelControl40.TabIndex = 39
        LabelControl40.Text = "Shoulder Dart:"
        '
        'GroupControl35
        '
        GroupControl35.Appearance.BackColor = System.Drawing.Color.White
        GroupControl35.Appearance.Options.UseBackColor = True
        GroupControl35.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl35.AppearanceCaption.Options.UseFont = True
        GroupControl35.Controls.Add(LabelControl1)
        GroupControl35.Controls.Add(cmbDartOverride)
        GroupControl35.Controls.Add(LabelControl45)
        GroupControl35.Controls.Add(cmbBustCupAdj)
        GroupControl35.Location = New System.Drawing.Point(568, 220)
        GroupControl35.Name = "GroupControl35"
        GroupControl35.Size = New System.Drawing.Size(206, 96)
        GroupControl35.TabIndex = 62
        GroupControl35.Text = "Dart Size"
        '
        'LabelControl1
        '
        LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl1.Appearance.Options.UseFont = True
        LabelControl1.Location = New System.Drawing.Point(17, 61)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New System.Drawing.Size(91, 16)
        LabelControl1.TabIndex = 328
        LabelControl1.Text = "Bust Cup Adj:"
        '
        'cmbDartOverride
        '
        cmbDartOverride.Location = New System.Drawing.Point(128, 30)
        cmbDartOverride.Name = "cmbDartOverride"
        cmbDartOverride.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbDartOverride.Properties.Appearance.Options.UseFont = True
        cmbDartOverride.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbDartOverride.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartOverride.Properties.DropDownRows = 15
        cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartOverride.Size = New System.Drawing.Size(63, 22)
        cmbDartOverride.TabIndex = 35
        '
        'LabelControl45
        '
        LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.Location = New System.Drawing.Point(17, 35)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New System.Drawing.Size(94, 16)
        LabelControl45.TabIndex = 29
        LabelControl45.Text = "Dart Override:"
        '
        'cmbBustCupAdj
        '
        cmbBustCupAdj.Location = New System.Drawing.Point(128, 58)
        cmbBustCupAdj.Name = "cmbBustCupAdj"
        cmbBustCupAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBustCupAdj.Properties.Appearance.Options.UseFont = True
        cmbBustCupAdj.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbBustCupAdj.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBustCupAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBustCupAdj.Properties.DropDownRows = 15
        cmbBustCupAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBustCupAdj.Size = New System.Drawing.Size(63, 22)
        cmbBustCupAdj.TabIndex = 327
        cmbBustCupAdj.TabStop = False
        '
        'GroupControl36
        '
        GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        GroupControl36.Appearance.Options.UseBackColor = True
        GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.AppearanceCaption.Options.UseFont = True
        GroupControl36.Controls.Add(LabelControl46)
        GroupControl36.Controls.Add(cmbFUDartLength)
        GroupControl36.Controls.Add(LabelControl102)
        GroupControl36.Controls.Add(cmbBShoulderDartLen)
        GroupControl36.Controls.Add(LabelControl101)
        GroupControl36.Controls.Add(LabelControl85)
        GroupControl36.Controls.Add(cmbBLDartLength)
        GroupControl36.Controls.Add(LabelControl48)
        GroupControl36.Controls.Add(LabelControl47)
        GroupControl36.Controls.Add(cmbBUDartLength)
        GroupControl36.Controls.Add(cmbFLDartLength)
        GroupControl36.Location = New System.Drawing.Point(568, 13)
        GroupControl36.Name = "GroupControl36"
        GroupControl36.Size = New System.Drawing.Size(206, 197)
        GroupControl36.TabIndex = 61
        GroupControl36.Text = "Dart Lengths"
        '
        'LabelControl46
        '
        LabelControl46.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl46.Appearance.Options.UseBackColor = True
        LabelControl46.Appearance.Options.UseFont = True
        LabelControl46.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl46.Location = New System.Drawing.Point(29, 140)
        LabelControl46.Name = "LabelControl46"
        LabelControl46.Size = New System.Drawing.Size(122, 2)
        LabelControl46.TabIndex = 39
        '
        'cmbFUDartLength
        '
        cmbFUDartLength.Location = New System.Drawing.Point(127, 28)
        cmbFUDartLength.Name = "cmbFUDartLength"
        cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFUDartLength.Properties.DropDownRows = 15
        cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFUDartLength.Size = New System.Drawing.Size(63, 22)
        cmbFUDartLength.TabIndex = 22
    End Sub
End Class
