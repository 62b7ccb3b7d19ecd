Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthnic))
        Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.optRollType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRollType3.Properties.Appearance.Options.UseFont = True
        Me.optRollType3.Properties.Caption = "Roll"
        Me.optRollType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optRollType3.Properties.RadioGroupIndex = 1
        Me.optRollType3.Size = New System.Drawing.Size(77, 20)
        Me.optRollType3.TabIndex = 2
        Me.optRollType3.Tag = "3"
        '
        'optRollType2
        '
        Me.optRollType2.Enabled = False
        Me.optRollType2.Location = New System.Drawing.Point(12, 26)
        Me.optRollType2.Name = "optRollType2"
        Me.optRollType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRollType2.Properties.Appearance.Options.UseFont = True
        Me.optRollType2.Properties.Caption = "Stand"
        Me.optRollType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optRollType2.Properties.RadioGroupIndex = 1
        Me.optRollType2.Size = New System.Drawing.Size(77, 20)
        Me.optRollType2.TabIndex = 1
        Me.optRollType2.TabStop = False
        Me.optRollType2.Tag = "2"
        '
        'optRollType1
        '
        Me.optRollType1.Enabled = False
        Me.optRollType1.Location = New System.Drawing.Point(12, 1)
        Me.optRollType1.Name = "optRollType1"
        Me.optRollType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRollType1.Properties.Appearance.Options.UseFont = True
        Me.optRollType1.Properties.Caption = "Built Up"
        Me.optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optRollType1.Properties.RadioGroupIndex = 1
        Me.optRollType1.Size = New System.Drawing.Size(99, 20)
        Me.optRollType1.TabIndex = 0
        Me.optRollType1.TabStop = False
        Me.optRollType1.Tag = "1"
        '
        'optBodLength3
        '
        Me.optBodLength3.Location = New System.Drawing.Point(168, 55)
        Me.optBodLength3.Name = "optBodLength3"
        Me.optBodLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength3.Properties.Appearance.Options.UseFont = True
        Me.optBodLength3.Properties.Caption = "Empire Waist"
        Me.optBodLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optBodLength3.Properties.RadioGroupIndex = 1
        Me.optBodLength3.Size = New System.Drawing.Size(123, 20)
        Me.optBodLength3.TabIndex = 3
        Me.optBodLength3.TabStop = False
        Me.optBodLength3.Tag = "3"
        Me.optBodLength3.Visible = False
        '
        'grpCollarNotch
        '
        Me.grpCollarNotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarNotch.Appearance.Options.UseBackColor = True
        Me.grpCollarNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarNotch.AppearanceCaption.Options.UseFont = True
        Me.grpCollarNotch.Controls.Add(Me.XtraScrollableControl58)
        Me.grpCollarNotch.Location = New System.Drawing.Point(482, 21)
        Me.grpCollarNotch.Name = "grpCollarNotch"
        Me.grpCollarNotch.Size = New System.Drawing.Size(131, 88)
        Me.grpCollarNotch.TabIndex = 54
        Me.grpCollarNotch.Text = "Notch Shape"
        Me.grpCollarNotch.Visible = False
        '
        'XtraScrollableControl58
        '
        Me.XtraScrollableControl58.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl58.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl58.Controls.Add(Me.optNotchType2)
        Me.XtraScrollableControl58.Controls.Add(Me.optNotchType1)
        Me.XtraScrollableControl58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl58.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl58.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl58.Name = "XtraScrollableControl58"
        Me.XtraScrollableControl58.Size = New System.Drawing.Size(127, 63)
        Me.XtraScrollableControl58.TabIndex = 0
        '
        'optNotchType2
        '
        Me.optNotchType2.Location = New System.Drawing.Point(8, 29)
        Me.optNotchType2.Name = "optNotchType2"
        Me.optNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNotchType2.Properties.Appearance.Options.UseFont = True
        Me.optNotchType2.Properties.Caption = "Clover"
        Me.optNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optNotchType2.Properties.RadioGroupIndex = 1
        Me.optNotchType2.Size = New System.Drawing.Size(86, 20)
        Me.optNotchType2.TabIndex = 1
        Me.optNotchType2.TabStop = False
        Me.optNotchType2.Tag = "2"
        '
        'optNotchType1
        '
        Me.optNotchType1.EditValue = True
        Me.optNotchType1.Location = New System.Drawing.Point(8, 2)
        Me.optNotchType1.Name = "optNotchType1"
        Me.optNotchType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNotchType1.Properties.Appearance.Options.UseFont = True
        Me.optNotchType1.Properties.Caption = "Straight"
        Me.optNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optNotchType1.Properties.RadioGroupIndex = 1
        Me.optNotchType1.Size = New System.Drawing.Size(86, 20)
        Me.optNotchType1.TabIndex = 0
        Me.optNotchType1.Tag = "1"
        '
        'GroupControl18
        '
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.XtraScrollableControl12)
        Me.GroupControl18.Location = New System.Drawing.Point(329, 155)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(121, 129)
        Me.GroupControl18.TabIndex = 59
        Me.GroupControl18.Tag = "1"
        Me.GroupControl18.Text = "Lapel Style"
        Me.GroupControl18.Visible = False
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.optLapel3)
        Me.XtraScrollableControl12.Controls.Add(Me.optLapel2)
        Me.XtraScrollableControl12.Controls.Add(Me.optLapel1)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(117, 104)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'optLapel3
        '
        Me.optLapel3.Enabled = False
        Me.optLapel3.Location = New System.Drawing.Point(8, 62)
        Me.optLapel3.Name = "optLapel3"
        Me.optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel3.Properties.Appearance.Options.UseFont = True
        Me.optLapel3.Properties.Caption = "Squared"
        Me.optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optLapel3.Properties.RadioGroupIndex = 1
        Me.optLapel3.Size = New System.Drawing.Size(103, 20)
        Me.optLapel3.TabIndex = 1
        Me.optLapel3.TabStop = False
        Me.optLapel3.Tag = "3"
        '
        'optLapel2
        '
        Me.optLapel2.Enabled = False
        Me.optLapel2.Location = New System.Drawing.Point(7, 37)
        Me.optLapel2.Name = "optLapel2"
        Me.optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel2.Properties.Appearance.Options.UseFont = True
        Me.optLapel2.Properties.Caption = "Peaked"
        Me.optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optLapel2.Properties.RadioGroupIndex = 1
        Me.optLapel2.Size = New System.Drawing.Size(103, 20)
        Me.optLapel2.TabIndex = 1
        Me.optLapel2.TabStop = False
        Me.optLapel2.Tag = "2"
        '
        'optLapel1
        '
        Me.optLapel1.EditValue = True
        Me.optLapel1.Enabled = False
        Me.optLapel1.Location = New System.Drawing.Point(8, 12)
        Me.optLapel1.Name = "optLapel1"
        Me.optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel1.Properties.Appearance.Options.UseFont = True
        Me.optLapel1.Properties.Caption = "Traditional"
        Me.optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optLapel1.Properties.RadioGroupIndex = 1
        Me.optLapel1.Size = New System.Drawing.Size(104, 20)
        Me.optLapel1.TabIndex = 0
        Me.optLapel1.Tag = "1"
        '
        'optClosure8
        '
        Me.optClosure8.Location = New System.Drawing.Point(177, 164)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure8.Properties.Appearance.Options.UseFont = True
        Me.optClosure8.Properties.Caption = "Button Placket"
        Me.optClosure8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optClosure8.Properties.RadioGroupIndex = 1
        Me.optClosure8.Size = New System.Drawing.Size(145, 20)
        Me.optClosure8.TabIndex = 0
        Me.optClosure8.TabStop = False
        Me.optClosure8.Tag = "8"
        '
        'optBodLength1
        '
        Me.optBodLength1.Location = New System.Drawing.Point(168, 85)
        Me.optBodLength1.Name = "optBodLength1"
        Me.optBodLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength1.Properties.Appearance.Options.UseFont = True
        Me.optBodLength1.Properties.Caption = "Waist Length"
        Me.optBodLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optBodLength1.Properties.RadioGroupIndex = 1
        Me.optBodLength1.Size = New System.Drawing.Size(123, 20)
        Me.optBodLength1.TabIndex = 1
        Me.optBodLength1.TabStop = False
        Me.optBodLength1.Tag = "1"
        Me.optBodLength1.Visible = False
        '
        'optBodLength2
        '
        Me.optBodLength2.Location = New System.Drawing.Point(168, 122)
        Me.optBodLength2.Name = "optBodLength2"
        Me.optBodLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBodLength2.Properties.Appearance.Options.UseFont = True
        Me.optBodLength2.Properties.Caption = "Midriff Waist"
        Me.optBodLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optBodLength2.Properties.RadioGroupIndex = 1
        Me.optBodLength2.Size = New System.Drawing.Size(123, 20)
        Me.optBodLength2.TabIndex = 2
        Me.optBodLength2.TabStop = False
        Me.optBodLength2.Tag = "2"
        Me.optBodLength2.Visible = False
        '
        'optFDarts15
        '
        Me.optFDarts15.Location = New System.Drawing.Point(177, 276)
        Me.optFDarts15.Name = "optFDarts15"
        Me.optFDarts15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts15.Properties.Appearance.Options.UseFont = True
        Me.optFDarts15.Properties.Caption = "Intersecting"
        Me.optFDarts15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optFDarts15.Properties.RadioGroupIndex = 1
        Me.optFDarts15.Size = New System.Drawing.Size(142, 20)
        Me.optFDarts15.TabIndex = 18
        Me.optFDarts15.TabStop = False
        Me.optFDarts15.Tag = "15"
        Me.optFDarts15.Visible = False
        '
        'optClosure7
        '
        Me.optClosure7.Location = New System.Drawing.Point(177, 192)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure7.Properties.Appearance.Options.UseFont = True
        Me.optClosure7.Properties.Caption = "Hidden Placket"
        Me.optClosure7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optClosure7.Properties.RadioGroupIndex = 1
        Me.optClosure7.Size = New System.Drawing.Size(145, 20)
        Me.optClosure7.TabIndex = 4
        Me.optClosure7.TabStop = False
        Me.optClosure7.Tag = "7"
        '
        'optBClosure2
        '
        Me.optBClosure2.Location = New System.Drawing.Point(28, 130)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure2.TabIndex = 0
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        Me.optBClosure2.Visible = False
        '
        'optHemSweep3
        '
        Me.optHemSweep3.Location = New System.Drawing.Point(20, 78)
        Me.optHemSweep3.Name = "optHemSweep3"
        Me.optHemSweep3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemSweep3.Properties.Appearance.Options.UseFont = True
        Me.optHemSweep3.Properties.Caption = "Tapered"
        Me.optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optHemSweep3.Properties.RadioGroupIndex = 1
        Me.optHemSweep3.Size = New System.Drawing.Size(102, 20)
        Me.optHemSweep3.TabIndex = 2
        Me.optHemSweep3.TabStop = False
        Me.optHemSweep3.Tag = "3"
        Me.optHemSweep3.Visible = False
        '
        'cmbSideDartPos
        '
        Me.cmbSideDartPos.Location = New System.Drawing.Point(20, 330)
        Me.cmbSideDartPos.Name = "cmbSideDartPos"
        Me.cmbSideDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideDartPos.Properties.Appearance.Options.UseFont = True
        Me.cmbSideDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideDartPos.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideDartPos.TabIndex = 68
        Me.cmbSideDartPos.Visible = False
        '
        'optFDarts17
        '
        Me.optFDarts17.Location = New System.Drawing.Point(177, 301)
        Me.optFDarts17.Name = "optFDarts17"
        Me.optFDarts17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts17.Properties.Appearance.Options.UseFont = True
        Me.optFDarts17.Properties.Caption = "Center Waist"
        Me.optFDarts17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optFDarts17.Properties.RadioGroupIndex = 1
        Me.optFDarts17.Size = New System.Drawing.Size(142, 20)
        Me.optFDarts17.TabIndex = 17
        Me.optFDarts17.TabStop = False
        Me.optFDarts17.Tag = "17"
        Me.optFDarts17.Visible = False
        '
        'optYokeSeam5
        '
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(173, 354)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(105, 20)
        Me.optYokeSeam5.TabIndex = 22
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        Me.optYokeSeam5.Visible = False
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(20, 307)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl38.TabIndex = 66
        Me.LabelControl38.Text = "Side Dart:"
        Me.LabelControl38.Visible = False
        '
        'picBack
        '
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(124, 620)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(61, 22)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 130
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'optFDarts14
        '
        Me.optFDarts14.Location = New System.Drawing.Point(177, 326)
        Me.optFDarts14.Name = "optFDarts14"
        Me.optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts14.Properties.Appearance.Options.UseFont = True
        Me.optFDarts14.Properties.Caption = "Asymmetric"
        Me.optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optFDarts14.Properties.RadioGroupIndex = 1
        Me.optFDarts14.Size = New System.Drawing.Size(131, 20)
        Me.optFDarts14.TabIndex = 17
        Me.optFDarts14.TabStop = False
        Me.optFDarts14.Tag = "14"
        Me.optFDarts14.Visible = False
        '
        'optYokeSeam3
        '
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(173, 385)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Chest"
        Me.optYokeSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(67, 20)
        Me.optYokeSeam3.TabIndex = 22
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        Me.optYokeSeam3.Visible = False
        '
        'picFront
        '
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(43, 585)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(73, 27)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 129
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(124, 585)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(61, 29)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(43, 618)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(73, 24)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'cmbFDartPosition
        '
        Me.cmbFDartPosition.Enabled = False
        Me.cmbFDartPosition.Location = New System.Drawing.Point(30, 244)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbFDartPosition.TabIndex = 58
        Me.cmbFDartPosition.Visible = False
        '
        'optClosure4
        '
        Me.optClosure4.Location = New System.Drawing.Point(177, 224)
        Me.optClosure4.Name = "optClosure4"
        Me.optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure4.Properties.Appearance.Options.UseFont = True
        Me.optClosure4.Properties.Caption = "Back Zipper"
        Me.optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optClosure4.Properties.RadioGroupIndex = 1
        Me.optClosure4.Size = New System.Drawing.Size(151, 20)
        Me.optClosure4.TabIndex = 7
        Me.optClosure4.TabStop = False
        Me.optClosure4.Tag = "4"
        Me.optClosure4.Visible = False
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(177, 249)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure6.Properties.Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(151, 20)
        Me.optClosure6.TabIndex = 3
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        Me.optClosure6.Visible = False
        '
        'LabelControl110
        '
        Me.LabelControl110.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl110.Appearance.Options.UseFont = True
        Me.LabelControl110.Location = New System.Drawing.Point(17, 199)
        Me.LabelControl110.Name = "LabelControl110"
        Me.LabelControl110.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl110.TabIndex = 57
        Me.LabelControl110.Text = "1st Front Dart"
        Me.LabelControl110.Visible = False
        '
        'cmbBDartPosition
        '
        Me.cmbBDartPosition.Location = New System.Drawing.Point(30, 270)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbBDartPosition.TabIndex = 47
        Me.cmbBDartPosition.Visible = False
        '
        'optFDarts10
        '
        Me.optFDarts10.Location = New System.Drawing.Point(168, 21)
        Me.optFDarts10.Name = "optFDarts10"
        Me.optFDarts10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts10.Properties.Appearance.Options.UseFont = True
        Me.optFDarts10.Properties.Caption = "Panel Styleline"
        Me.optFDarts10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optFDarts10.Properties.RadioGroupIndex = 1
        Me.optFDarts10.Size = New System.Drawing.Size(125, 20)
        Me.optFDarts10.TabIndex = 15
        Me.optFDarts10.TabStop = False
        Me.optFDarts10.Tag = "10"
        Me.optFDarts10.Visible = False
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Location = New System.Drawing.Point(17, 48)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UseRadioStyle
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(108, 20)
        Me.optWaistFit3.TabIndex = 1
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        Me.optWaistFit3.Visible = False
        '
        'LabelControl109
        '
        Me.LabelControl109.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl109.Appearance.Options.UseFont = True
        Me.LabelControl109.Location = New System.Drawing.Point(19, 225)
        Me.LabelControl109.Name = "LabelControl109"
        Me.LabelControl109.Size = New System.Drawing.Size(90, 16)
        Me.LabelControl109.TabIndex = 46
        Me.LabelControl109.Text = "1st Back Dart"
        Me.LabelControl109.Visible = False
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabPatterns.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabPatterns.Location = New System.Drawing.Point(12, 20)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(620, 750)
        Me.tabPatterns.TabIndex = 19
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary, Me.tabDefaults, Me.tabDimensions})
        Me.tabPatterns.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabPatterns.Transition.TransitionType = SlideFadeTransition3
        '
        'tabPatt
        '
        Me.tabPatt.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatt.Name = "tabPatt"
        Me.tabPatt.Size = New System.Drawing.Size(618, 706)
        Me.tabPatt.Text = "Patterns"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl3, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(618, 706)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'PanelControl1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl1, 2)
        Me.PanelControl1.Controls.Add(Me.CAD1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(612, 417)
        Me.PanelControl1.TabIndex = 1
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 2)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(608, 413)
        Me.CAD1.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CAD3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(312, 426)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(303, 277)
        Me.PanelControl2.TabIndex = 2
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(299, 273)
        Me.CAD3.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.CAD2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(3, 426)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(303, 277)
        Me.PanelControl3.TabIndex = 3
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(299, 273)
        Me.CAD2.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.webPrint)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(618, 706)
        Me.tabSummary.Text = "Style Summary"
        '
        'rtfSummary
        '
        Me.rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfSummary.Location = New System.Drawing.Point(0, 0)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.rtfSummary.Size = New System.Drawing.Size(618, 706)
        Me.rtfSummary.TabIndex = 374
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
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Controls.Add(Me.tabPatterns)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1744, 781)
        Me.XtraScrollableControl2.TabIndex = 5
        '
        'frmEthnic
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1744, 830)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmEthnic.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmEthnic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dresses"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        Me.XtraScrollableControl75.ResumeLayout(False)
        CType(Me.optHem10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLength.ResumeLayout(False)
        Me.XtraScrollableControl59.ResumeLayout(False)
        CType(Me.optSheathLength6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSheathLength5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSheathLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSheathLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSheathLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantWaist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPantWaist.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.optWaist12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUClosure.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.optClosure15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBClosure.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        CType(Me.optBClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBelted, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBelted.ResumeLayout(False)
        Me.XtraScrollableControl26.ResumeLayout(False)
        CType(Me.chkSFPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBeltFront.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl48.ResumeLayout(False)
        CType(Me.lstBNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBWaistStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBWaistStyle.ResumeLayout(False)
        Me.XtraScrollableControl68.ResumeLayout(False)
        CType(Me.optBWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFWaistStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFWaistStyle.ResumeLayout(False)
        Me.XtraScrollableControl67.ResumeLayout(False)
        CType(Me.optFWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSkirts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSkirts.ResumeLayout(False)
        CType(Me.lstSkirtStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl34.ResumeLayout(False)
        CType(Me.lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHemSweep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHemSweep.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        CType(Me.optHemSweep2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemSweep1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPic.ResumeLayout(False)
        CType(Me.picStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        CType(Me.lstStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSideseam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSideseam.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDarts.ResumeLayout(False)

    End Sub

End Class
