Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        Me.tabCollar.ImageOptions.Image = CType(resources.GetObject("tabCollar.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCollar.Name = "tabCollar"
        Me.tabCollar.Size = New System.Drawing.Size(945, 706)
        Me.tabCollar.Text = "Collar"
        Me.GroupControl49.Appearance.Options.UseFont = True
        Me.GroupControl49.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl49.AppearanceCaption.Options.UseFont = True
        Me.GroupControl49.Controls.Add(Me.lstCollarStyles)
        Me.GroupControl49.Location = New System.Drawing.Point(16, 13)
        Me.GroupControl49.Name = "GroupControl49"
        Me.GroupControl49.Size = New System.Drawing.Size(157, 600)
        Me.GroupControl49.TabIndex = 365
        Me.GroupControl49.Text = "Collar Style"
        Me.lstCollarStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstCollarStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCollarStyles.Appearance.Options.UseBackColor = True
        Me.lstCollarStyles.Appearance.Options.UseFont = True
        Me.lstCollarStyles.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstCollarStyles.AppearanceDisabled.Options.UseFont = True
        Me.lstCollarStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstCollarStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstCollarStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstCollarStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstCollarStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstCollarStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstCollarStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstCollarStyles.AppearanceSelected.Options.UseFont = True
        Me.lstCollarStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCollarStyles.ImageList = Me.imgStyles
        Me.lstCollarStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstCollarStyles.Name = "lstCollarStyles"
        Me.lstCollarStyles.Size = New System.Drawing.Size(153, 575)
        Me.lstCollarStyles.TabIndex = 361
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl7.Location = New System.Drawing.Point(331, 290)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(121, 88)
        Me.GroupControl7.TabIndex = 60
        Me.GroupControl7.Text = "Lapel Shape"
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optLapelShape2)
        Me.XtraScrollableControl4.Controls.Add(Me.optLapelShape1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(117, 63)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.optLapelShape2.Location = New System.Drawing.Point(10, 37)
        Me.optLapelShape2.Name = "optLapelShape2"
        Me.optLapelShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape2.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape2.Properties.Caption = "Clover"
        Me.optLapelShape2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLapelShape2.Properties.RadioGroupIndex = 1
        Me.optLapelShape2.Size = New System.Drawing.Size(88, 20)
        Me.optLapelShape2.TabIndex = 1
        Me.optLapelShape2.TabStop = False
        Me.optLapelShape2.Tag = "2"
        Me.optLapelShape1.EditValue = True
        Me.optLapelShape1.Location = New System.Drawing.Point(10, 10)
        Me.optLapelShape1.Name = "optLapelShape1"
        Me.optLapelShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape1.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape1.Properties.Caption = "Straight"
        Me.optLapelShape1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLapelShape1.Properties.RadioGroupIndex = 1
        Me.optLapelShape1.Size = New System.Drawing.Size(88, 20)
        Me.optLapelShape1.TabIndex = 0
        Me.optLapelShape1.Tag = "1"
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.XtraScrollableControl12)
        Me.GroupControl18.Location = New System.Drawing.Point(331, 143)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(121, 129)
        Me.GroupControl18.TabIndex = 59
        Me.GroupControl18.Tag = "1"
        Me.GroupControl18.Text = "Lapel Style"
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
        Me.optLapel3.Enabled = False
        Me.optLapel3.Location = New System.Drawing.Point(10, 67)
        Me.optLapel3.Name = "optLapel3"
        Me.optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel3.Properties.Appearance.Options.UseFont = True
        Me.optLapel3.Properties.Caption = "Squared"
        Me.optLapel3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLapel3.Properties.RadioGroupIndex = 1
        Me.optLapel3.Size = New System.Drawing.Size(90, 20)
        Me.optLapel3.TabIndex = 1
        Me.optLapel3.TabStop = False
        Me.optLapel3.Tag = "3"
        Me.optLapel2.Enabled = False
        Me.optLapel2.Location = New System.Drawing.Point(9, 42)
        Me.optLapel2.Name = "optLapel2"
        Me.optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel2.Properties.Appearance.Options.UseFont = True
        Me.optLapel2.Properties.Caption = "Peaked"
        Me.optLapel2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLapel2.Properties.RadioGroupIndex = 1
        Me.optLapel2.Size = New System.Drawing.Size(90, 20)
        Me.optLapel2.TabIndex = 1
        Me.optLapel2.TabStop = False
        Me.optLapel2.Tag = "2"
        Me.optLapel1.EditValue = True
        Me.optLapel1.Enabled = False
        Me.optLapel1.Location = New System.Drawing.Point(10, 17)
        Me.optLapel1.Name = "optLapel1"
        Me.optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel1.Properties.Appearance.Options.UseFont = True
        Me.optLapel1.Properties.Caption = "Traditional"
        Me.optLapel1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLapel1.Properties.RadioGroupIndex = 1
        Me.optLapel1.Size = New System.Drawing.Size(91, 20)
        Me.optLapel1.TabIndex = 0
        Me.optLapel1.Tag = "1"
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(187, 13)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(131, 116)
        Me.grpCollarStyle.TabIndex = 58
        Me.grpCollarStyle.Text = "Style Line"
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine1)
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine3)
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine2)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(127, 91)
        Me.XtraScrollableControl31.TabIndex = 0
        Me.optCollarLine1.EditValue = True
        Me.optCollarLine1.Enabled = False
        Me.optCollarLine1.Location = New System.Drawing.Point(12, 9)
        Me.optCollarLine1.Name = "optCollarLine1"
        Me.optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine1.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine1.Properties.Caption = "Straight"
        Me.optCollarLine1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCollarLine1.Properties.RadioGroupIndex = 1
        Me.optCollarLine1.Size = New System.Drawing.Size(86, 20)
        Me.optCollarLine1.TabIndex = 22
        Me.optCollarLine1.Tag = "1"
        Me.optCollarLine3.Enabled = False
        Me.optCollarLine3.Location = New System.Drawing.Point(12, 63)
        Me.optCollarLine3.Name = "optCollarLine3"
        Me.optCollarLine3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine3.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine3.Properties.Caption = "Scalloped"
        Me.optCollarLine3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCollarLine3.Properties.RadioGroupIndex = 1
        Me.optCollarLine3.Size = New System.Drawing.Size(93, 20)
        Me.optCollarLine3.TabIndex = 1
        Me.optCollarLine3.TabStop = False
        Me.optCollarLine3.Tag = "3"
        Me.optCollarLine2.Enabled = False
        Me.optCollarLine2.Location = New System.Drawing.Point(12, 36)
        Me.optCollarLine2.Name = "optCollarLine2"
        Me.optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine2.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine2.Properties.Caption = "Curved"
        Me.optCollarLine2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCollarLine2.Properties.RadioGroupIndex = 1
        Me.optCollarLine2.Size = New System.Drawing.Size(86, 20)
        Me.optCollarLine2.TabIndex = 0
        Me.optCollarLine2.TabStop = False
        Me.optCollarLine2.Tag = "2"
        Me.grpCollarSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarSettings.Appearance.Options.UseBackColor = True
        Me.grpCollarSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarSettings.AppearanceCaption.Options.UseFont = True
        Me.grpCollarSettings.Controls.Add(Me.XtraScrollableControl30)
        Me.grpCollarSettings.Location = New System.Drawing.Point(468, 13)
        Me.grpCollarSettings.Name = "grpCollarSettings"
        Me.grpCollarSettings.Size = New System.Drawing.Size(212, 510)
        Me.grpCollarSettings.TabIndex = 57
        Me.grpCollarSettings.Text = "Settings"
        Me.XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl30.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl53)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarBandHeight)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbPeakDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarBandWidth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchPoint)
        Me.XtraScrollableControl30.Controls.Add(Me.chkCollarBand)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelWidth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollar)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl26)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl24)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl18)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl23)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarSpread)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbCollarPoints)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl95)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl105)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchWidth)
        Me.XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl30.Name = "XtraScrollableControl30"
        Me.XtraScrollableControl30.Size = New System.Drawing.Size(208, 485)
        Me.XtraScrollableControl30.TabIndex = 0
        Me.LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl53.Appearance.Options.UseFont = True
        Me.LabelControl53.Appearance.Options.UseTextOptions = True
        Me.LabelControl53.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.LabelControl53.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl53.Location = New System.Drawing.Point(14, 78)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(110, 37)
        Me.LabelControl53.TabIndex = 44
        Me.LabelControl53.Text = "Collar Width at Center Back:"
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(14, 207)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl15.TabIndex = 45
        Me.LabelControl15.Text = "Height at CB:"
        Me.LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl99.Appearance.Options.UseFont = True
        Me.LabelControl99.Location = New System.Drawing.Point(15, 178)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl99.TabIndex = 46
        Me.LabelControl99.Text = "Width at CB:"
        Me.cmbCollarBandHeight.Enabled = False
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(128, 206)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCollarBandHeight.Properties.DropDownRows = 15
        Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandHeight.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandHeight.TabIndex = 43
        Me.cmbPeakDepth.Location = New System.Drawing.Point(128, 446)
        Me.cmbPeakDepth.Name = "cmbPeakDepth"
        Me.cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbPeakDepth.Properties.DropDownRows = 15
        Me.cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPeakDepth.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPeakDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPeakDepth.TabIndex = 35
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(128, 177)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCollarBandWidth.Properties.DropDownRows = 15
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandWidth.TabIndex = 31
        Me.cmbNotchPoint.Location = New System.Drawing.Point(128, 337)
        Me.cmbNotchPoint.Name = "cmbNotchPoint"
        Me.cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbNotchPoint.Properties.DropDownRows = 15
        Me.cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchPoint.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbNotchPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchPoint.TabIndex = 34
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(14, 143)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(132, 20)
        Me.chkCollarBand.TabIndex = 30
        Me.cmbLapelAngle.Location = New System.Drawing.Point(128, 420)
        Me.cmbLapelAngle.Name = "cmbLapelAngle"
        Me.cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbLapelAngle.Properties.DropDownRows = 15
        Me.cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelAngle.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbLapelAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelAngle.TabIndex = 33
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl16.Location = New System.Drawing.Point(31, 128)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl16.TabIndex = 29
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl17.Location = New System.Drawing.Point(28, 377)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl17.TabIndex = 29
        Me.cmbLapelWidth.Location = New System.Drawing.Point(128, 394)
        Me.cmbLapelWidth.Name = "cmbLapelWidth"
        Me.cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbLapelWidth.Properties.DropDownRows = 15
        Me.cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelWidth.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbLapelWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelWidth.TabIndex = 32
        Me.cmbCollar.Location = New System.Drawing.Point(128, 89)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollar.Properties.Appearance.Options.UseFont = True
        Me.cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCollar.Properties.DropDownRows = 15
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbCollar.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollar.TabIndex = 24
        Me.cmbNotchAngle.Location = New System.Drawing.Point(128, 312)
        Me.cmbNotchAngle.Name = "cmbNotchAngle"
        Me.cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbNotchAngle.Properties.DropDownRows = 15
        Me.cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchAngle.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbNotchAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchAngle.TabIndex = 31
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl26.Location = New System.Drawing.Point(28, 70)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl26.TabIndex = 23
        Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseBackColor = True
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl24.Location = New System.Drawing.Point(28, 243)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl24.TabIndex = 17
        Me.cmbNotchDepth.Location = New System.Drawing.Point(128, 287)
        Me.cmbNotchDepth.Name = "cmbNotchDepth"
        Me.cmbNotchDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbNotchDepth.Properties.DropDownRows = 15
        Me.cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchDepth.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbNotchDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchDepth.TabIndex = 30
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(19, 448)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl18.TabIndex = 29
        Me.LabelControl18.Text = "Peak Depth:"
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(17, 9)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl22.TabIndex = 21
        Me.LabelControl22.Text = "Collar Points:"
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(19, 339)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl19.TabIndex = 28
        Me.LabelControl19.Text = "Collar Point:"
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(17, 36)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl23.TabIndex = 20
        Me.LabelControl23.Text = "Collar Spread:"
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(19, 422)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl20.TabIndex = 27
        Me.LabelControl20.Text = "Lapel Angle:"
        Me.cmbCollarSpread.Location = New System.Drawing.Point(128, 34)
        Me.cmbCollarSpread.Name = "cmbCollarSpread"
        Me.cmbCollarSpread.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarSpread.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarSpread.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCollarSpread.Properties.DropDownRows = 15
        Me.cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarSpread.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbCollarSpread.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarSpread.TabIndex = 19
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(19, 396)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl21.TabIndex = 26
        Me.LabelControl21.Text = "Lapel Width:"
        Me.cmbCollarPoints.Location = New System.Drawing.Point(128, 8)
        Me.cmbCollarPoints.Name = "cmbCollarPoints"
        Me.cmbCollarPoints.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarPoints.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbCollarPoints.Properties.DropDownRows = 15
        Me.cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarPoints.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbCollarPoints.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarPoints.TabIndex = 18
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(19, 314)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl86.TabIndex = 25
        Me.LabelControl86.Text = "Notch Angle:"
        Me.LabelControl95.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl95.Appearance.Options.UseFont = True
        Me.LabelControl95.Location = New System.Drawing.Point(18, 289)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl95.TabIndex = 24
        Me.LabelControl95.Text = "Notch Depth:"
        Me.LabelControl105.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl105.Appearance.Options.UseFont = True
        Me.LabelControl105.Location = New System.Drawing.Point(18, 263)
        Me.LabelControl105.Name = "LabelControl105"
        Me.LabelControl105.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl105.TabIndex = 23
        Me.LabelControl105.Text = "Notch Width:"
        Me.cmbNotchWidth.Location = New System.Drawing.Point(128, 261)
        Me.cmbNotchWidth.Name = "cmbNotchWidth"
        Me.cmbNotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cmbNotchWidth.Properties.DropDownRows = 15
        Me.cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchWidth.Properties.TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbNotchWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchWidth.TabIndex = 22
        Me.grpCollarRoll.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarRoll.Appearance.Options.UseBackColor = True
        Me.grpCollarRoll.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarRoll.AppearanceCaption.Options.UseFont = True
        Me.grpCollarRoll.Controls.Add(Me.XtraScrollableControl29)
        Me.grpCollarRoll.Location = New System.Drawing.Point(187, 143)
        Me.grpCollarRoll.Name = "grpCollarRoll"
        Me.grpCollarRoll.Size = New System.Drawing.Size(131, 135)
        Me.grpCollarRoll.TabIndex = 56
        Me.grpCollarRoll.Text = "Roll Type"
        Me.XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl29.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType4)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType3)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType2)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType1)
        Me.XtraScrollableControl29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl29.Location = New System.Drawing.Point(2, 23)
    End Sub
End Class
