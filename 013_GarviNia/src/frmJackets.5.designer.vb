Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        ' 
        ' GroupControl4
        ' 
        GroupControl4.Appearance.BackColor = Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(XtraScrollableControl56)
        GroupControl4.Location = New Point(320, 285)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New Size(121, 108)
        GroupControl4.TabIndex = 50
        GroupControl4.Text = "Lapel Shape"
        ' 
        ' XtraScrollableControl56
        ' 
        XtraScrollableControl56.Appearance.BackColor = Color.White
        XtraScrollableControl56.Appearance.Options.UseBackColor = True
        XtraScrollableControl56.Controls.Add(optLapelShape2)
        XtraScrollableControl56.Controls.Add(optLapelShape1)
        XtraScrollableControl56.Dock = DockStyle.Fill
        XtraScrollableControl56.Location = New Point(2, 23)
        XtraScrollableControl56.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl56.Name = "XtraScrollableControl56"
        XtraScrollableControl56.Size = New Size(117, 83)
        XtraScrollableControl56.TabIndex = 0
        ' 
        ' optLapelShape2
        ' 
        optLapelShape2.Location = New Point(15, 52)
        optLapelShape2.Name = "optLapelShape2"
        optLapelShape2.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLapelShape2.Properties.Appearance.Options.UseFont = True
        optLapelShape2.Properties.Caption = "Clover"
        optLapelShape2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLapelShape2.Properties.RadioGroupIndex = 1
        optLapelShape2.Size = New Size(88, 20)
        optLapelShape2.TabIndex = 1
        optLapelShape2.TabStop = False
        optLapelShape2.Tag = "2"
        ' 
        ' optLapelShape1
        ' 
        optLapelShape1.EditValue = True
        optLapelShape1.Location = New Point(15, 16)
        optLapelShape1.Name = "optLapelShape1"
        optLapelShape1.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLapelShape1.Properties.Appearance.Options.UseFont = True
        optLapelShape1.Properties.Caption = "Straight"
        optLapelShape1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLapelShape1.Properties.RadioGroupIndex = 1
        optLapelShape1.Size = New Size(88, 20)
        optLapelShape1.TabIndex = 0
        optLapelShape1.Tag = "1"
        ' 
        ' GroupControl6
        ' 
        GroupControl6.Appearance.BackColor = Color.White
        GroupControl6.Appearance.Options.UseBackColor = True
        GroupControl6.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl6.AppearanceCaption.Options.UseFont = True
        GroupControl6.Controls.Add(XtraScrollableControl53)
        GroupControl6.Location = New Point(320, 144)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New Size(121, 129)
        GroupControl6.TabIndex = 49
        GroupControl6.Tag = "1"
        GroupControl6.Text = "Lapel Style"
        ' 
        ' XtraScrollableControl53
        ' 
        XtraScrollableControl53.Appearance.BackColor = Color.White
        XtraScrollableControl53.Appearance.Options.UseBackColor = True
        XtraScrollableControl53.Controls.Add(optLapel3)
        XtraScrollableControl53.Controls.Add(optLapel2)
        XtraScrollableControl53.Controls.Add(optLapel1)
        XtraScrollableControl53.Dock = DockStyle.Fill
        XtraScrollableControl53.Location = New Point(2, 23)
        XtraScrollableControl53.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl53.Name = "XtraScrollableControl53"
        XtraScrollableControl53.Size = New Size(117, 104)
        XtraScrollableControl53.TabIndex = 0
        ' 
        ' optLapel3
        ' 
        optLapel3.Enabled = False
        optLapel3.Location = New Point(8, 62)
        optLapel3.Name = "optLapel3"
        optLapel3.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLapel3.Properties.Appearance.Options.UseFont = True
        optLapel3.Properties.Caption = "Squared"
        optLapel3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLapel3.Properties.RadioGroupIndex = 1
        optLapel3.Size = New Size(90, 20)
        optLapel3.TabIndex = 1
        optLapel3.TabStop = False
        optLapel3.Tag = "3"
        ' 
        ' optLapel2
        ' 
        optLapel2.Enabled = False
        optLapel2.Location = New Point(7, 37)
        optLapel2.Name = "optLapel2"
        optLapel2.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLapel2.Properties.Appearance.Options.UseFont = True
        optLapel2.Properties.Caption = "Peaked"
        optLapel2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLapel2.Properties.RadioGroupIndex = 1
        optLapel2.Size = New Size(90, 20)
        optLapel2.TabIndex = 1
        optLapel2.TabStop = False
        optLapel2.Tag = "2"
        ' 
        ' optLapel1
        ' 
        optLapel1.EditValue = True
        optLapel1.Enabled = False
        optLapel1.Location = New Point(8, 12)
        optLapel1.Name = "optLapel1"
        optLapel1.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLapel1.Properties.Appearance.Options.UseFont = True
        optLapel1.Properties.Caption = "Traditional"
        optLapel1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optLapel1.Properties.RadioGroupIndex = 1
        optLapel1.Size = New Size(91, 20)
        optLapel1.TabIndex = 0
        optLapel1.Tag = "1"
        ' 
        ' grpCollarStyle
        ' 
        grpCollarStyle.Appearance.BackColor = Color.White
        grpCollarStyle.Appearance.Options.UseBackColor = True
        grpCollarStyle.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        grpCollarStyle.AppearanceCaption.Options.UseFont = True
        grpCollarStyle.Controls.Add(XtraScrollableControl31)
        grpCollarStyle.Location = New Point(188, 12)
        grpCollarStyle.Name = "grpCollarStyle"
        grpCollarStyle.Size = New Size(119, 126)
        grpCollarStyle.TabIndex = 47
        grpCollarStyle.Text = "Style Line"
        ' 
        ' XtraScrollableControl31
        ' 
        XtraScrollableControl31.Appearance.BackColor = Color.White
        XtraScrollableControl31.Appearance.Options.UseBackColor = True
        XtraScrollableControl31.Controls.Add(optCollarLine1)
        XtraScrollableControl31.Controls.Add(optCollarLine3)
        XtraScrollableControl31.Controls.Add(optCollarLine2)
        XtraScrollableControl31.Dock = DockStyle.Fill
        XtraScrollableControl31.Location = New Point(2, 23)
        XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl31.Name = "XtraScrollableControl31"
        XtraScrollableControl31.Size = New Size(115, 101)
        XtraScrollableControl31.TabIndex = 0
        ' 
        ' optCollarLine1
        ' 
        optCollarLine1.EditValue = True
        optCollarLine1.Enabled = False
        optCollarLine1.Location = New Point(12, 9)
        optCollarLine1.Name = "optCollarLine1"
        optCollarLine1.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCollarLine1.Properties.Appearance.Options.UseFont = True
        optCollarLine1.Properties.Caption = "Straight"
        optCollarLine1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optCollarLine1.Properties.RadioGroupIndex = 1
        optCollarLine1.Size = New Size(86, 20)
        optCollarLine1.TabIndex = 22
        optCollarLine1.Tag = "1"
        ' 
        ' optCollarLine3
        ' 
        optCollarLine3.Enabled = False
        optCollarLine3.Location = New Point(12, 63)
        optCollarLine3.Name = "optCollarLine3"
        optCollarLine3.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCollarLine3.Properties.Appearance.Options.UseFont = True
        optCollarLine3.Properties.Caption = "Scalloped"
        optCollarLine3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optCollarLine3.Properties.RadioGroupIndex = 1
        optCollarLine3.Size = New Size(86, 20)
        optCollarLine3.TabIndex = 1
        optCollarLine3.TabStop = False
        optCollarLine3.Tag = "3"
        ' 
        ' optCollarLine2
        ' 
        optCollarLine2.Enabled = False
        optCollarLine2.Location = New Point(12, 36)
        optCollarLine2.Name = "optCollarLine2"
        optCollarLine2.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optCollarLine2.Properties.Appearance.Options.UseFont = True
        optCollarLine2.Properties.Caption = "Curved"
        optCollarLine2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optCollarLine2.Properties.RadioGroupIndex = 1
        optCollarLine2.Size = New Size(86, 20)
        optCollarLine2.TabIndex = 0
        optCollarLine2.TabStop = False
        optCollarLine2.Tag = "2"
        ' 
        ' grpCollarSettings
        ' 
        grpCollarSettings.Appearance.BackColor = Color.White
        grpCollarSettings.Appearance.Options.UseBackColor = True
        grpCollarSettings.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        grpCollarSettings.AppearanceCaption.Options.UseFont = True
        grpCollarSettings.Controls.Add(XtraScrollableControl30)
        grpCollarSettings.Location = New Point(457, 12)
        grpCollarSettings.Name = "grpCollarSettings"
        grpCollarSettings.Size = New Size(212, 501)
        grpCollarSettings.TabIndex = 46
        grpCollarSettings.Text = "Settings"
        ' 
        ' XtraScrollableControl30
        ' 
        XtraScrollableControl30.Appearance.BackColor = Color.White
        XtraScrollableControl30.Appearance.Options.UseBackColor = True
        XtraScrollableControl30.Controls.Add(LabelControl27)
        XtraScrollableControl30.Controls.Add(LabelControl62)
        XtraScrollableControl30.Controls.Add(LabelControl110)
        XtraScrollableControl30.Controls.Add(Me.cmbCollarBandHeight)
        XtraScrollableControl30.Controls.Add(Me.cmbPeakDepth)
        XtraScrollableControl30.Controls.Add(Me.cmbCollarBandWidth)
        XtraScrollableControl30.Controls.Add(Me.cmbNotchPoint)
        XtraScrollableControl30.Controls.Add(Me.chkCollarBand)
        XtraScrollableControl30.Controls.Add(Me.cmbLapelAngle)
        XtraScrollableControl30.Controls.Add(LabelControl16)
        XtraScrollableControl30.Controls.Add(LabelControl17)
        XtraScrollableControl30.Controls.Add(Me.cmbLapelWidth)
        XtraScrollableControl30.Controls.Add(Me.cmbCollar)
        XtraScrollableControl30.Controls.Add(Me.cmbNotchAngle)
        XtraScrollableControl30.Controls.Add(LabelControl26)
        XtraScrollableControl30.Controls.Add(LabelControl24)
        XtraScrollableControl30.Controls.Add(Me.cmbNotchDepth)
        XtraScrollableControl30.Controls.Add(LabelControl18)
        XtraScrollableControl30.Controls.Add(LabelControl22)
        XtraScrollableControl30.Controls.Add(LabelControl19)
        XtraScrollableControl30.Controls.Add(LabelControl23)
        XtraScrollableControl30.Controls.Add(LabelControl20)
        XtraScrollableControl30.Controls.Add(Me.cmbCollarSpread)
        XtraScrollableControl30.Controls.Add(LabelControl21)
        XtraScrollableControl30.Controls.Add(Me.cmbCollarPoints)
        XtraScrollableControl30.Controls.Add(LabelControl87)
        XtraScrollableControl30.Controls.Add(LabelControl100)
        XtraScrollableControl30.Controls.Add(LabelControl108)
        XtraScrollableControl30.Controls.Add(Me.cmbNotchWidth)
        XtraScrollableControl30.Dock = DockStyle.Fill
        XtraScrollableControl30.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraScrollableControl30.Location = New Point(2, 23)
        XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl30.Name = "XtraScrollableControl30"
        XtraScrollableControl30.Size = New Size(208, 476)
        XtraScrollableControl30.TabIndex = 0
        ' 
        ' LabelControl27
        ' 
        LabelControl27.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl27.Appearance.Options.UseFont = True
        LabelControl27.Appearance.Options.UseTextOptions = True
        LabelControl27.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl27.Location = New Point(15, 82)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New Size(110, 37)
        LabelControl27.TabIndex = 44
        LabelControl27.Text = "Collar Width at Center Back:"
        ' 
        ' LabelControl62
        ' 
        LabelControl62.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl62.Appearance.Options.UseFont = True
        LabelControl62.Location = New Point(17, 204)
        LabelControl62.Name = "LabelControl62"
        LabelControl62.Size = New Size(89, 16)
        LabelControl62.TabIndex = 45
        LabelControl62.Text = "Height at CB:"
        ' 
        ' LabelControl110
        ' 
        LabelControl110.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl110.Appearance.Options.UseFont = True
        LabelControl110.Location = New Point(18, 175)
        LabelControl110.Name = "LabelControl110"
        LabelControl110.Size = New Size(85, 16)
        LabelControl110.TabIndex = 46
        LabelControl110.Text = "Width at CB:"
        ' 
        ' cmbCollarBandHeight
        ' 
        cmbCollarBandHeight.Enabled = False
        cmbCollarBandHeight.Location = New Point(131, 201)
        cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        cmbCollarBandHeight.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandHeight.Properties.DropDownRows = 15
        cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandHeight.Size = New Size(63, 22)
        cmbCollarBandHeight.TabIndex = 43
        ' 
        ' cmbPeakDepth
        ' 
        cmbPeakDepth.Location = New Point(131, 433)
        cmbPeakDepth.Name = "cmbPeakDepth"
        cmbPeakDepth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        cmbPeakDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPeakDepth.Properties.DropDownRows = 15
        cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPeakDepth.Size = New Size(63, 22)
        cmbPeakDepth.TabIndex = 35
        ' 
        ' cmbCollarBandWidth
        ' 
        cmbCollarBandWidth.Enabled = False
        cmbCollarBandWidth.Location = New Point(131, 172)
        cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        cmbCollarBandWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandWidth.Properties.DropDownRows = 15
        cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandWidth.Size = New Size(63, 22)
        cmbCollarBandWidth.TabIndex = 31
        ' 
        ' cmbNotchPoint
        ' 
        cmbNotchPoint.Location = New Point(131, 329)
        cmbNotchPoint.Name = "cmbNotchPoint"
        cmbNotchPoint.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        cmbNotchPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchPoint.Properties.DropDownRows = 15
        cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchPoint.Size = New Size(63, 22)
        cmbNotchPoint.TabIndex = 34
        ' 
        ' chkCollarBand
        ' 
        chkCollarBand.Enabled = False
        chkCollarBand.Location = New Point(15, 144)
        chkCollarBand.Name = "chkCollarBand"
        chkCollarBand.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        chkCollarBand.Properties.Appearance.Options.UseFont = True
        chkCollarBand.Properties.Caption = "Collar Band"
        chkCollarBand.Size = New Size(132, 20)
        chkCollarBand.TabIndex = 30
        ' 
        ' cmbLapelAngle
        ' 
        cmbLapelAngle.Location = New Point(131, 407)
        cmbLapelAngle.Name = "cmbLapelAngle"
        cmbLapelAngle.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        cmbLapelAngle.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelAngle.Properties.DropDownRows = 15
        cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelAngle.Size = New Size(63, 22)
        cmbLapelAngle.TabIndex = 33
        ' 
        ' LabelControl16
        ' 
        LabelControl16.Appearance.BackColor = Color.Gainsboro
        LabelControl16.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl16.Appearance.Options.UseBackColor = True
        LabelControl16.Appearance.Options.UseFont = True
        LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl16.Location = New Point(31, 132)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New Size(150, 2)
        LabelControl16.TabIndex = 29
        ' 
        ' LabelControl17
        ' 
        LabelControl17.Appearance.BackColor = Color.Gainsboro
        LabelControl17.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl17.Appearance.Options.UseBackColor = True
        LabelControl17.Appearance.Options.UseFont = True
        LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl17.Location = New Point(28, 363)
        LabelControl17.Name = "LabelControl17"
        LabelControl17.Size = New Size(150, 2)
        LabelControl17.TabIndex = 29
        ' 
        ' cmbLapelWidth
        ' 
        cmbLapelWidth.Location = New Point(131, 381)
        cmbLapelWidth.Name = "cmbLapelWidth"
        cmbLapelWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        cmbLapelWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelWidth.Properties.DropDownRows = 15
        cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelWidth.Size = New Size(63, 22)
        cmbLapelWidth.TabIndex = 32
        ' 
        ' cmbCollar
        ' 
        cmbCollar.Location = New Point(131, 91)
        cmbCollar.Name = "cmbCollar"
        cmbCollar.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollar.Properties.Appearance.Options.UseFont = True
        cmbCollar.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollar.Properties.DropDownRows = 15
        cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollar.Size = New Size(63, 22)
        cmbCollar.TabIndex = 24
        ' 
        ' cmbNotchAngle
        ' 
        cmbNotchAngle.Location = New Point(131, 302)
        cmbNotchAngle.Name = "cmbNotchAngle"
        cmbNotchAngle.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        cmbNotchAngle.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchAngle.Properties.DropDownRows = 15
        cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchAngle.Size = New Size(63, 22)
        cmbNotchAngle.TabIndex = 31
        ' 
        ' LabelControl26
        ' 
        LabelControl26.Appearance.BackColor = Color.Gainsboro
        LabelControl26.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl26.Appearance.Options.UseBackColor = True
        LabelControl26.Appearance.Options.UseFont = True
        LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl26.Location = New Point(28, 74)
        LabelControl26.Name = "LabelControl26"
        LabelControl26.Size = New Size(150, 2)
        LabelControl26.TabIndex = 23
        ' 
        ' LabelControl24
        ' 
        LabelControl24.Appearance.BackColor = Color.Gainsboro
        LabelControl24.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl24.Appearance.Options.UseBackColor = True
        LabelControl24.Appearance.Options.UseFont = True
        LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl24.Location = New Point(28, 236)
        LabelControl24.Name = "LabelControl24"
        LabelControl24.Size = New Size(150, 2)
        LabelControl24.TabIndex = 17
        ' 
        ' cmbNotchDepth
        ' 
        cmbNotchDepth.Location = New Point(131, 275)
        cmbNotchDepth.Name = "cmbNotchDepth"
        cmbNotchDepth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        cmbNotchDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchDepth.Properties.DropDownRows = 15
        cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchDepth.Size = New Size(63, 22)
        cmbNotchDepth.TabIndex = 30
        ' 
        ' LabelControl18
        ' 
        LabelControl18.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl18.Appearance.Options.UseFont = True
        LabelControl18.Location = New Point(18, 439)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New Size(81, 16)
        LabelControl18.TabIndex = 29
        LabelControl18.Text = "Peak Depth:"
        ' 
        ' LabelControl22
        ' 
        LabelControl22.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl22.Appearance.Options.UseFont = True
        LabelControl22.Location = New Point(16, 12)
        LabelControl22.Name = "LabelControl22"
        LabelControl22.Size = New Size(87, 16)
        LabelControl22.TabIndex = 21
        LabelControl22.Text = "Collar Points:"
        ' 
        ' LabelControl19
        ' 
        LabelControl19.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl19.Appearance.Options.UseFont = True
        LabelControl19.Location = New Point(19, 332)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New Size(80, 16)
        LabelControl19.TabIndex = 28
        LabelControl19.Text = "Collar Point:"
        ' 
        ' LabelControl23
        ' 
        LabelControl23.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl23.Appearance.Options.UseFont = True
        LabelControl23.Location = New Point(16, 39)
        LabelControl23.Name = "LabelControl23"
        LabelControl23.Size = New Size(93, 16)
        LabelControl23.TabIndex = 20
        LabelControl23.Text = "Collar Spread:"
        ' 
        ' LabelControl20
        ' 
        LabelControl20.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl20.Appearance.Options.UseFont = True
        LabelControl20.Location = New Point(18, 413)
        LabelControl20.Name = "LabelControl20"
        LabelControl20.Size = New Size(81, 16)
        LabelControl20.TabIndex = 27
        LabelControl20.Text = "Lapel Angle:"
        ' 
        ' cmbCollarSpread
        ' 
        cmbCollarSpread.Location = New Point(131, 36)
        cmbCollarSpread.Name = "cmbCollarSpread"
        cmbCollarSpread.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollarSpread.Properties.Appearance.Options.UseFont = True
        cmbCollarSpread.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarSpread.Properties.DropDownRows = 15
        cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarSpread.Size = New Size(63, 22)
        cmbCollarSpread.TabIndex = 19
        ' 
        ' LabelControl21
        ' 
        LabelControl21.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl21.Appearance.Options.UseFont = True
        LabelControl21.Location = New Point(18, 387)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New Size(83, 16)
        LabelControl21.TabIndex = 26
        LabelControl21.Text = "Lapel Width:"
        ' 
        ' cmbCollarPoints
        ' 
        cmbCollarPoints.Location = New Point(131, 10)
        cmbCollarPoints.Name = "cmbCollarPoints"
        cmbCollarPoints.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        cmbCollarPoints.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarPoints.Properties.DropDownRows = 15
        cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarPoints.Size = New Size(63, 22)
        cmbCollarPoints.TabIndex = 18
        ' 
        ' LabelControl87
        ' 
        LabelControl87.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl87.Appearance.Options.UseFont = True
        LabelControl87.Location = New Point(19, 305)
        LabelControl87.Name = "LabelControl87"
        LabelControl87.Size = New Size(86, 16)
        LabelControl87.TabIndex = 25
        LabelControl87.Text = "Notch Angle:"
        ' 
        ' LabelControl100
        ' 
        LabelControl100.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New Point(18, 278)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New Size(89, 16)
        LabelControl100.TabIndex = 24
        LabelControl100.Text = "Notch Depth:"
        ' 
        ' LabelControl108
        ' 
        LabelControl108.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New Point(18, 250)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New Size(88, 16)
        LabelControl108.TabIndex = 23
        LabelControl108.Text = "Notch Width:"
        ' 
        ' cmbNotchWidth
        ' 
        cmbNotchWidth.Location = New Point(131, 247)
        cmbNotchWidth.Name = "cmbNotchWidth"
        cmbNotchWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        cmbNotchWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchWidth.Properties.DropDownRows = 15
        cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchWidth.Size = New Size(63, 22)
        cmbNotchWidth.TabIndex = 22
        ' 
        ' grpCollarRoll
        ' 
        grpCollarRoll.Appearance.BackColor = Color.White
        grpCollarRoll.Appearance.Options.UseBackColor = True
        grpCollarRoll.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        grpCollarRoll.AppearanceCaption.Options.UseFont = True
        grpCollarRoll.Controls.Add(XtraScrollableControl29)
        grpCollarRoll.Location = New Point(188, 144)
        grpCollarRoll.Name = "grpCollarRoll"
        grpCollarRoll.Size = New Size(119, 144)
        grpCollarRoll.TabIndex = 45
        grpCollarRoll.Text = "Roll Type"
        ' 
        ' XtraScrollableControl29
        ' 
        XtraScrollableControl29.Appearance.BackColor = Color.White
        XtraScrollableControl29.Appearance.Options.UseBackColor = True
        XtraScrollableControl29.Controls.Add(optRollType4)
        XtraScrollableControl29.Controls.Add(optRollType3)
        XtraScrollableControl29.Controls.Add(optRollType2)
        XtraScrollableControl29.Controls.Add(optRollType1)
        XtraScrollableControl29.Dock = DockStyle.Fill
        XtraScrollableControl29.Location = New Point(2, 23)
        XtraScrollableControl29.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl29.Name = "XtraScrollableControl29"
        XtraScrollableControl29.Size = New Size(115, 119)
        XtraScrollableControl29.TabIndex = 0
        ' 
        ' optRollType4
        ' 
        optRollType4.Enabled = False
        optRollType4.Location = New Point(12, 83)
        optRollType4.Name = "optRollType4"
        optRollType4.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optRollType4.Properties.Appearance.Options.UseFont = True
        optRollType4.Properties.Caption = "Flat"
        optRollType4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optRollType4.Properties.RadioGroupIndex = 1
        optRollType4.Size = New Size(77, 20)
        optRollType4.TabIndex = 6
        optRollType4.TabStop = False
        optRollType4.Tag = "4"
        ' 
        ' optRollType3
        ' 
        optRollType3.EditValue = True
        optRollType3.Enabled = False
        optRollType3.Location = New Point(12, 58)
        optRollType3.Name = "optRollType3"
        optRollType3.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optRollType3.Properties.Appearance.Options.UseFont = True
        optRollType3.Properties.Caption = "Roll"
        optRollType3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optRollType3.Properties.RadioGroupIndex = 1
        optRollType3.Size = New Size(77, 20)
        optRollType3.TabIndex = 2
        optRollType3.Tag = "3"
        ' 
        ' optRollType2
        ' 
        optRollType2.Enabled = False
        optRollType2.Location = New Point(12, 33)
        optRollType2.Name = "optRollType2"
        optRollType2.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optRollType2.Properties.Appearance.Options.UseFont = True
        optRollType2.Properties.Caption = "Stand"
        optRollType2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optRollType2.Properties.RadioGroupIndex = 1
    End Sub

End Class
