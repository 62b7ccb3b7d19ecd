Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()

        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        Me.optSlvLength1.Properties.RadioGroupIndex = 1
        Me.optSlvLength1.Size = New System.Drawing.Size(90, 20)
        Me.optSlvLength1.TabIndex = 0
        Me.optSlvLength1.TabStop = False
        Me.optSlvLength1.Tag = "1"
        Me.tabCollar.AutoScroll = True
        Me.tabCollar.Controls.Add(Me.GroupControl21)
        Me.tabCollar.Controls.Add(Me.grpCollarSettings)
        Me.tabCollar.Controls.Add(Me.GroupControl5)
        Me.tabCollar.Controls.Add(Me.GroupControl6)
        Me.tabCollar.Controls.Add(Me.grpCollarStyle)
        Me.tabCollar.Controls.Add(Me.grpCollarRoll)
        Me.tabCollar.Controls.Add(Me.grpCollarShawlNotch)
        Me.tabCollar.Controls.Add(Me.grpCollarNotch)
        Me.tabCollar.Controls.Add(Me.GroupControl16)
        Me.tabCollar.ImageOptions.Image = CType(resources.GetObject("tabCollar.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCollar.Name = "tabCollar"
        Me.tabCollar.Size = New System.Drawing.Size(871, 706)
        Me.tabCollar.Text = "Collar"
        '
        'GroupControl21
        '
        Me.GroupControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl21.Appearance.Options.UseFont = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.lstCollarStyles)
        Me.GroupControl21.Location = New System.Drawing.Point(15, 9)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(160, 353)
        Me.GroupControl21.TabIndex = 364
        Me.GroupControl21.Text = "Collar Style"
        '
        'lstCollarStyles
        '
        Me.lstCollarStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstCollarStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCollarStyles.Appearance.Options.UseBackColor = True
        Me.lstCollarStyles.Appearance.Options.UseFont = True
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
        Me.lstCollarStyles.Size = New System.Drawing.Size(156, 328)
        Me.lstCollarStyles.TabIndex = 361
        '
        'grpCollarSettings
        '
        Me.grpCollarSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarSettings.Appearance.Options.UseBackColor = True
        Me.grpCollarSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarSettings.AppearanceCaption.Options.UseFont = True
        Me.grpCollarSettings.Controls.Add(Me.XtraScrollableControl30)
        Me.grpCollarSettings.Location = New System.Drawing.Point(498, 9)
        Me.grpCollarSettings.Name = "grpCollarSettings"
        Me.grpCollarSettings.Size = New System.Drawing.Size(206, 547)
        Me.grpCollarSettings.TabIndex = 79
        Me.grpCollarSettings.Text = "Settings"
        '
        'XtraScrollableControl30
        '
        Me.XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl30.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl95)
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
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchWidth)
        Me.XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl30.Name = "XtraScrollableControl30"
        Me.XtraScrollableControl30.Size = New System.Drawing.Size(202, 522)
        Me.XtraScrollableControl30.TabIndex = 0
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl62.Appearance.Options.UseFont = True
        Me.LabelControl62.Appearance.Options.UseTextOptions = True
        Me.LabelControl62.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl62.Location = New System.Drawing.Point(13, 92)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(110, 37)
        Me.LabelControl62.TabIndex = 44
        Me.LabelControl62.Text = "Collar Width at Center Back:"
        '
        'LabelControl95
        '
        Me.LabelControl95.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl95.Appearance.Options.UseFont = True
        Me.LabelControl95.Location = New System.Drawing.Point(13, 226)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl95.TabIndex = 45
        Me.LabelControl95.Text = "Height at CB:"
        '
        'LabelControl99
        '
        Me.LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl99.Appearance.Options.UseFont = True
        Me.LabelControl99.Location = New System.Drawing.Point(13, 197)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl99.TabIndex = 46
        Me.LabelControl99.Text = "Width at CB:"
        '
        'cmbCollarBandHeight
        '
        Me.cmbCollarBandHeight.Enabled = False
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(128, 223)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandHeight.Properties.DropDownRows = 15
        Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandHeight.TabIndex = 43
        '
        'cmbPeakDepth
        '
        Me.cmbPeakDepth.Location = New System.Drawing.Point(128, 480)
        Me.cmbPeakDepth.Name = "cmbPeakDepth"
        Me.cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeakDepth.Properties.DropDownRows = 15
        Me.cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeakDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPeakDepth.TabIndex = 35
        '
        'cmbCollarBandWidth
        '
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(128, 194)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.DropDownRows = 15
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandWidth.TabIndex = 31
        '
        'cmbNotchPoint
        '
        Me.cmbNotchPoint.Location = New System.Drawing.Point(128, 374)
        Me.cmbNotchPoint.Name = "cmbNotchPoint"
        Me.cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchPoint.Properties.DropDownRows = 15
        Me.cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchPoint.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchPoint.TabIndex = 34
        '
        'chkCollarBand
        '
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(19, 164)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(136, 20)
        Me.chkCollarBand.TabIndex = 30
        '
        'cmbLapelAngle
        '
        Me.cmbLapelAngle.Location = New System.Drawing.Point(128, 452)
        Me.cmbLapelAngle.Name = "cmbLapelAngle"
        Me.cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelAngle.Properties.DropDownRows = 15
        Me.cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelAngle.TabIndex = 33
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(45, 147)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl16.TabIndex = 29
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(42, 408)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl17.TabIndex = 29
        '
        'cmbLapelWidth
        '
        Me.cmbLapelWidth.Location = New System.Drawing.Point(128, 424)
        Me.cmbLapelWidth.Name = "cmbLapelWidth"
        Me.cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelWidth.Properties.DropDownRows = 15
        Me.cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbLapelWidth.TabIndex = 32
        '
        'cmbCollar
        '
        Me.cmbCollar.Location = New System.Drawing.Point(128, 101)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollar.Properties.Appearance.Options.UseFont = True
        Me.cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollar.Properties.DropDownRows = 15
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollar.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollar.TabIndex = 24
        '
        'cmbNotchAngle
        '
        Me.cmbNotchAngle.Location = New System.Drawing.Point(128, 347)
        Me.cmbNotchAngle.Name = "cmbNotchAngle"
        Me.cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchAngle.Properties.DropDownRows = 15
        Me.cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchAngle.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchAngle.TabIndex = 31
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(42, 79)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl26.TabIndex = 23
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseBackColor = True
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(42, 269)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl24.TabIndex = 17
        '
        'cmbNotchDepth
        '
        Me.cmbNotchDepth.Location = New System.Drawing.Point(128, 320)
        Me.cmbNotchDepth.Name = "cmbNotchDepth"
        Me.cmbNotchDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchDepth.Properties.DropDownRows = 15
        Me.cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchDepth.TabIndex = 30
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(21, 483)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl18.TabIndex = 29
        Me.LabelControl18.Text = "Peak Depth:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(19, 13)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl22.TabIndex = 21
        Me.LabelControl22.Text = "Collar Points:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(21, 377)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl19.TabIndex = 28
        Me.LabelControl19.Text = "Collar Point:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(19, 40)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl23.TabIndex = 20
        Me.LabelControl23.Text = "Collar Spread:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(21, 455)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl20.TabIndex = 27
        Me.LabelControl20.Text = "Lapel Angle:"
        '
        'cmbCollarSpread
        '
        Me.cmbCollarSpread.Location = New System.Drawing.Point(128, 36)
        Me.cmbCollarSpread.Name = "cmbCollarSpread"
        Me.cmbCollarSpread.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarSpread.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarSpread.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarSpread.Properties.DropDownRows = 15
        Me.cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarSpread.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarSpread.TabIndex = 19
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(21, 427)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl21.TabIndex = 26
        Me.LabelControl21.Text = "Lapel Width:"
        '
        'cmbCollarPoints
        '
        Me.cmbCollarPoints.Location = New System.Drawing.Point(128, 10)
        Me.cmbCollarPoints.Name = "cmbCollarPoints"
        Me.cmbCollarPoints.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarPoints.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarPoints.Properties.DropDownRows = 15
        Me.cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarPoints.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarPoints.TabIndex = 18
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(21, 350)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl15.TabIndex = 25
        Me.LabelControl15.Text = "Notch Angle:"
        '
        'LabelControl79
        '
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(20, 323)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl79.TabIndex = 24
        Me.LabelControl79.Text = "Notch Depth:"
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(20, 295)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl87.TabIndex = 23
        Me.LabelControl87.Text = "Notch Width:"
        '
        'cmbNotchWidth
        '
        Me.cmbNotchWidth.Location = New System.Drawing.Point(128, 292)
        Me.cmbNotchWidth.Name = "cmbNotchWidth"
        Me.cmbNotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchWidth.Properties.DropDownRows = 15
        Me.cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbNotchWidth.TabIndex = 22
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl56)
        Me.GroupControl5.Location = New System.Drawing.Point(191, 348)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(116, 121)
        Me.GroupControl5.TabIndex = 78
        Me.GroupControl5.Text = "Lapel Shape"
        '
        'XtraScrollableControl56
        '
        Me.XtraScrollableControl56.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl56.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl56.Controls.Add(Me.optLapelShape2)
        Me.XtraScrollableControl56.Controls.Add(Me.optLapelShape1)
        Me.XtraScrollableControl56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl56.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl56.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl56.Name = "XtraScrollableControl56"
        Me.XtraScrollableControl56.Size = New System.Drawing.Size(112, 96)
        Me.XtraScrollableControl56.TabIndex = 0
        '
        'optLapelShape2
        '
        Me.optLapelShape2.Location = New System.Drawing.Point(11, 54)
        Me.optLapelShape2.Name = "optLapelShape2"
        Me.optLapelShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape2.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape2.Properties.Caption = "Clover"
        Me.optLapelShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape2.Properties.RadioGroupIndex = 1
        Me.optLapelShape2.Size = New System.Drawing.Size(89, 20)
        Me.optLapelShape2.TabIndex = 1
        Me.optLapelShape2.TabStop = False
        Me.optLapelShape2.Tag = "2"
        '
        'optLapelShape1
        '
        Me.optLapelShape1.EditValue = True
        Me.optLapelShape1.Location = New System.Drawing.Point(11, 13)
        Me.optLapelShape1.Name = "optLapelShape1"
        Me.optLapelShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapelShape1.Properties.Appearance.Options.UseFont = True
        Me.optLapelShape1.Properties.Caption = "Straight"
        Me.optLapelShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapelShape1.Properties.RadioGroupIndex = 1
        Me.optLapelShape1.Size = New System.Drawing.Size(89, 20)
        Me.optLapelShape1.TabIndex = 0
        Me.optLapelShape1.Tag = "1"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl12)
        Me.GroupControl6.Location = New System.Drawing.Point(192, 196)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(115, 135)
        Me.GroupControl6.TabIndex = 77
        Me.GroupControl6.Tag = "1"
        Me.GroupControl6.Text = "Lapel Style"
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
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(111, 110)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'optLapel3
        '
        Me.optLapel3.Enabled = False
        Me.optLapel3.Location = New System.Drawing.Point(8, 68)
        Me.optLapel3.Name = "optLapel3"
        Me.optLapel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel3.Properties.Appearance.Options.UseFont = True
        Me.optLapel3.Properties.Caption = "Squared"
        Me.optLapel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel3.Properties.RadioGroupIndex = 1
        Me.optLapel3.Size = New System.Drawing.Size(91, 20)
        Me.optLapel3.TabIndex = 1
        Me.optLapel3.TabStop = False
        Me.optLapel3.Tag = "3"
        '
        'optLapel2
        '
        Me.optLapel2.Enabled = False
        Me.optLapel2.Location = New System.Drawing.Point(7, 38)
        Me.optLapel2.Name = "optLapel2"
        Me.optLapel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel2.Properties.Appearance.Options.UseFont = True
        Me.optLapel2.Properties.Caption = "Peaked"
        Me.optLapel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel2.Properties.RadioGroupIndex = 1
        Me.optLapel2.Size = New System.Drawing.Size(92, 20)
        Me.optLapel2.TabIndex = 1
        Me.optLapel2.TabStop = False
        Me.optLapel2.Tag = "2"
        '
        'optLapel1
        '
        Me.optLapel1.EditValue = True
        Me.optLapel1.Enabled = False
        Me.optLapel1.Location = New System.Drawing.Point(8, 8)
        Me.optLapel1.Name = "optLapel1"
        Me.optLapel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLapel1.Properties.Appearance.Options.UseFont = True
        Me.optLapel1.Properties.Caption = "Traditional"
        Me.optLapel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLapel1.Properties.RadioGroupIndex = 1
        Me.optLapel1.Size = New System.Drawing.Size(91, 20)
        Me.optLapel1.TabIndex = 0
        Me.optLapel1.Tag = "1"
        '
        'grpCollarStyle
        '
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(15, 382)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(160, 89)
        Me.grpCollarStyle.TabIndex = 76
        Me.grpCollarStyle.Text = "Style Line"
        '
        'XtraScrollableControl31
        '
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine1)
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine2)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(156, 64)
        Me.XtraScrollableControl31.TabIndex = 0
        '
        'optCollarLine1
        '
        Me.optCollarLine1.EditValue = True
        Me.optCollarLine1.Enabled = False
        Me.optCollarLine1.Location = New System.Drawing.Point(8, 4)
        Me.optCollarLine1.Name = "optCollarLine1"
        Me.optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine1.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine1.Properties.Caption = "Straight"
        Me.optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine1.Properties.RadioGroupIndex = 1
        Me.optCollarLine1.Size = New System.Drawing.Size(105, 20)
        Me.optCollarLine1.TabIndex = 22
        Me.optCollarLine1.Tag = "1"
        '
        'optCollarLine2
        '
        Me.optCollarLine2.Enabled = False
        Me.optCollarLine2.Location = New System.Drawing.Point(8, 34)
        Me.optCollarLine2.Name = "optCollarLine2"
        Me.optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine2.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine2.Properties.Caption = "Curved"
        Me.optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine2.Properties.RadioGroupIndex = 1
        Me.optCollarLine2.Size = New System.Drawing.Size(105, 20)
        Me.optCollarLine2.TabIndex = 0
        Me.optCollarLine2.TabStop = False
        Me.optCollarLine2.Tag = "2"
        '
        'grpCollarRoll
        '
        Me.grpCollarRoll.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarRoll.Appearance.Options.UseBackColor = True
        Me.grpCollarRoll.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarRoll.AppearanceCaption.Options.UseFont = True
        Me.grpCollarRoll.Controls.Add(Me.XtraScrollableControl29)
        Me.grpCollarRoll.Location = New System.Drawing.Point(192, 9)
        Me.grpCollarRoll.Name = "grpCollarRoll"
        Me.grpCollarRoll.Size = New System.Drawing.Size(115, 165)
        Me.grpCollarRoll.TabIndex = 75
        Me.grpCollarRoll.Text = "Roll Type"
        '
        'XtraScrollableControl29
        '
        Me.XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl29.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType4)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType3)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType2)
        Me.XtraScrollableControl29.Controls.Add(Me.optRollType1)
    End Sub

End Class
