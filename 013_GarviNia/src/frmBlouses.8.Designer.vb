Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        LabelControl15.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl15.Appearance.Options.UseFont = True
        LabelControl15.Appearance.Options.UseTextOptions = True
        LabelControl15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl15.Location = New Point(16, 82)
        LabelControl15.Name = "LabelControl15"
        LabelControl15.Size = New Size(110, 37)
        LabelControl15.TabIndex = 44
        LabelControl15.Text = "Collar Width at Center Back:"
        LabelControl16.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl16.Appearance.Options.UseFont = True
        LabelControl16.Location = New Point(16, 211)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New Size(89, 16)
        LabelControl16.TabIndex = 45
        LabelControl16.Text = "Height at CB:"
        LabelControl17.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl17.Appearance.Options.UseFont = True
        LabelControl17.Location = New Point(17, 182)
        LabelControl17.Name = "LabelControl17"
        LabelControl17.Size = New Size(85, 16)
        LabelControl17.TabIndex = 46
        LabelControl17.Text = "Width at CB:"
        cmbCollarBandHeight.Enabled = False
        cmbCollarBandHeight.Location = New Point(132, 209)
        cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        cmbCollarBandHeight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        cmbCollarBandHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCollarBandHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandHeight.Properties.DropDownRows = 15
        cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandHeight.Size = New Size(63, 22)
        cmbCollarBandHeight.TabIndex = 43
        cmbPeakDepth.Location = New Point(132, 449)
        cmbPeakDepth.Name = "cmbPeakDepth"
        cmbPeakDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        cmbPeakDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPeakDepth.Properties.DropDownRows = 15
        cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPeakDepth.Size = New Size(63, 22)
        cmbPeakDepth.TabIndex = 35
        cmbCollarBandWidth.Enabled = False
        cmbCollarBandWidth.Location = New Point(132, 180)
        cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        cmbCollarBandWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarBandWidth.Properties.DropDownRows = 15
        cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarBandWidth.Size = New Size(63, 22)
        cmbCollarBandWidth.TabIndex = 31
        cmbNotchPoint.Location = New Point(132, 340)
        cmbNotchPoint.Name = "cmbNotchPoint"
        cmbNotchPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        cmbNotchPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchPoint.Properties.DropDownRows = 15
        cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchPoint.Size = New Size(63, 22)
        cmbNotchPoint.TabIndex = 34
        chkCollarBand.Enabled = False
        chkCollarBand.Location = New Point(17, 145)
        chkCollarBand.Name = "chkCollarBand"
        chkCollarBand.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkCollarBand.Properties.Appearance.Options.UseFont = True
        chkCollarBand.Properties.Caption = "Collar Band"
        chkCollarBand.Size = New Size(132, 20)
        chkCollarBand.TabIndex = 30
        cmbLapelAngle.Location = New Point(132, 423)
        cmbLapelAngle.Name = "cmbLapelAngle"
        cmbLapelAngle.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        cmbLapelAngle.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelAngle.Properties.DropDownRows = 15
        cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelAngle.Size = New Size(63, 22)
        cmbLapelAngle.TabIndex = 33
        LabelControl101.Appearance.BackColor = Color.Gainsboro
        LabelControl101.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl101.Appearance.Options.UseBackColor = True
        LabelControl101.Appearance.Options.UseFont = True
        LabelControl101.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl101.Location = New Point(34, 132)
        LabelControl101.Name = "LabelControl101"
        LabelControl101.Size = New Size(150, 2)
        LabelControl101.TabIndex = 29
        LabelControl18.Appearance.BackColor = Color.Gainsboro
        LabelControl18.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl18.Appearance.Options.UseBackColor = True
        LabelControl18.Appearance.Options.UseFont = True
        LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl18.Location = New Point(31, 381)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New Size(150, 2)
        LabelControl18.TabIndex = 29
        cmbLapelWidth.Location = New Point(132, 397)
        cmbLapelWidth.Name = "cmbLapelWidth"
        cmbLapelWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        cmbLapelWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLapelWidth.Properties.DropDownRows = 15
        cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLapelWidth.Size = New Size(63, 22)
        cmbLapelWidth.TabIndex = 32
        cmbCollar.Location = New Point(132, 92)
        cmbCollar.Name = "cmbCollar"
        cmbCollar.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCollar.Properties.Appearance.Options.UseFont = True
        cmbCollar.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollar.Properties.DropDownRows = 15
        cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollar.Size = New Size(63, 22)
        cmbCollar.TabIndex = 24
        cmbNotchAngle.Location = New Point(132, 315)
        cmbNotchAngle.Name = "cmbNotchAngle"
        cmbNotchAngle.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        cmbNotchAngle.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchAngle.Properties.DropDownRows = 15
        cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchAngle.Size = New Size(63, 22)
        cmbNotchAngle.TabIndex = 31
        LabelControl26.Appearance.BackColor = Color.Gainsboro
        LabelControl26.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl26.Appearance.Options.UseBackColor = True
        LabelControl26.Appearance.Options.UseFont = True
        LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl26.Location = New Point(31, 74)
        LabelControl26.Name = "LabelControl26"
        LabelControl26.Size = New Size(150, 2)
        LabelControl26.TabIndex = 23
        LabelControl24.Appearance.BackColor = Color.Gainsboro
        LabelControl24.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl24.Appearance.Options.UseBackColor = True
        LabelControl24.Appearance.Options.UseFont = True
        LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl24.Location = New Point(31, 247)
        LabelControl24.Name = "LabelControl24"
        LabelControl24.Size = New Size(150, 2)
        LabelControl24.TabIndex = 17
        cmbNotchDepth.Location = New Point(132, 290)
        cmbNotchDepth.Name = "cmbNotchDepth"
        cmbNotchDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        cmbNotchDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchDepth.Properties.DropDownRows = 15
        cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchDepth.Size = New Size(63, 22)
        cmbNotchDepth.TabIndex = 30
        LabelControl19.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl19.Appearance.Options.UseFont = True
        LabelControl19.Location = New Point(17, 452)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New Size(81, 16)
        LabelControl19.TabIndex = 29
        LabelControl19.Text = "Peak Depth:"
        LabelControl22.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl22.Appearance.Options.UseFont = True
        LabelControl22.Location = New Point(17, 16)
        LabelControl22.Name = "LabelControl22"
        LabelControl22.Size = New Size(87, 16)
        LabelControl22.TabIndex = 21
        LabelControl22.Text = "Collar Points:"
        LabelControl20.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl20.Appearance.Options.UseFont = True
        LabelControl20.Location = New Point(17, 343)
        LabelControl20.Name = "LabelControl20"
        LabelControl20.Size = New Size(80, 16)
        LabelControl20.TabIndex = 28
        LabelControl20.Text = "Collar Point:"
        LabelControl23.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl23.Appearance.Options.UseFont = True
        LabelControl23.Location = New Point(17, 43)
        LabelControl23.Name = "LabelControl23"
        LabelControl23.Size = New Size(93, 16)
        LabelControl23.TabIndex = 20
        LabelControl23.Text = "Collar Spread:"
        LabelControl21.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl21.Appearance.Options.UseFont = True
        LabelControl21.Location = New Point(17, 426)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New Size(81, 16)
        LabelControl21.TabIndex = 27
        LabelControl21.Text = "Lapel Angle:"
        cmbCollarSpread.Location = New Point(132, 37)
        cmbCollarSpread.Name = "cmbCollarSpread"
        cmbCollarSpread.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCollarSpread.Properties.Appearance.Options.UseFont = True
        cmbCollarSpread.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCollarSpread.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarSpread.Properties.DropDownRows = 15
        cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarSpread.Size = New Size(63, 22)
        cmbCollarSpread.TabIndex = 19
        LabelControl53.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl53.Appearance.Options.UseFont = True
        LabelControl53.Location = New Point(17, 400)
        LabelControl53.Name = "LabelControl53"
        LabelControl53.Size = New Size(83, 16)
        LabelControl53.TabIndex = 26
        LabelControl53.Text = "Lapel Width:"
        cmbCollarPoints.Location = New Point(132, 11)
        cmbCollarPoints.Name = "cmbCollarPoints"
        cmbCollarPoints.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        cmbCollarPoints.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarPoints.Properties.DropDownRows = 15
        cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarPoints.Size = New Size(63, 22)
        cmbCollarPoints.TabIndex = 18
        LabelControl62.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl62.Appearance.Options.UseFont = True
        LabelControl62.Location = New Point(17, 318)
        LabelControl62.Name = "LabelControl62"
        LabelControl62.Size = New Size(86, 16)
        LabelControl62.TabIndex = 25
        LabelControl62.Text = "Notch Angle:"
        LabelControl74.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl74.Appearance.Options.UseFont = True
        LabelControl74.Location = New Point(16, 293)
        LabelControl74.Name = "LabelControl74"
        LabelControl74.Size = New Size(89, 16)
        LabelControl74.TabIndex = 24
        LabelControl74.Text = "Notch Depth:"
        LabelControl96.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New Point(16, 267)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New Size(88, 16)
        LabelControl96.TabIndex = 23
        LabelControl96.Text = "Notch Width:"
        cmbNotchWidth.Location = New Point(132, 264)
        cmbNotchWidth.Name = "cmbNotchWidth"
        cmbNotchWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        cmbNotchWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNotchWidth.Properties.DropDownRows = 15
        cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNotchWidth.Size = New Size(63, 22)
        cmbNotchWidth.TabIndex = 22
        tabPocket.AutoScroll = True
        tabPocket.Controls.Add(Me.optLPocket9)
        tabPocket.Controls.Add(Me.optLPocket11)
        tabPocket.Controls.Add(Me.GroupControl18)
        tabPocket.Controls.Add(Me.optLPocket5)
        tabPocket.Controls.Add(Me.GroupControl33)
        tabPocket.Controls.Add(Me.optLPocket4)
        tabPocket.Controls.Add(Me.optLPocket10)
        tabPocket.Controls.Add(Me.optLPocket6)
        tabPocket.Controls.Add(Me.optLPocket7)
        tabPocket.ImageOptions.Image = CType(resources.GetObject("tabPocket.ImageOptions.Image"), Image)
        tabPocket.Name = "tabPocket"
        tabPocket.Size = New Size(880, 705)
        tabPocket.Text = "Pocket"
        optLPocket9.Location = New Point(685, 252)
        optLPocket9.Name = "optLPocket9"
        optLPocket9.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optLPocket9.Properties.Appearance.Options.UseFont = True
        optLPocket9.Properties.Caption = "Jeans"
        optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket9.Properties.RadioGroupIndex = 1
        optLPocket9.Size = New Size(105, 20)
        optLPocket9.TabIndex = 44
        optLPocket9.TabStop = False
        optLPocket9.Tag = "9"
        optLPocket9.Visible = False
        optLPocket11.Location = New Point(685, 314)
        optLPocket11.Name = "optLPocket11"
        optLPocket11.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optLPocket11.Properties.Appearance.Options.UseFont = True
        optLPocket11.Properties.Caption = "Inset"
        optLPocket11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLPocket11.Properties.RadioGroupIndex = 1
        optLPocket11.Size = New Size(105, 20)
        optLPocket11.TabIndex = 143
        optLPocket11.TabStop = False
        optLPocket11.Tag = "11"
        optLPocket11.Visible = False
        GroupControl18.Appearance.BackColor = Color.White
        GroupControl18.Appearance.Options.UseBackColor = True
        GroupControl18.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl18.AppearanceCaption.Options.UseFont = True
        GroupControl18.Controls.Add(XtraScrollableControl61)
        GroupControl18.Location = New Point(22, 6)
        GroupControl18.Name = "GroupControl18"
        GroupControl18.Size = New Size(356, 613)
        GroupControl18.TabIndex = 142
        GroupControl18.Text = "Applied Pockets"
        XtraScrollableControl61.Appearance.BackColor = Color.White
        XtraScrollableControl61.Appearance.Options.UseBackColor = True
        XtraScrollableControl61.Controls.Add(LabelControl113)
        XtraScrollableControl61.Controls.Add(cmbPktWidth1)
        XtraScrollableControl61.Controls.Add(cmbPktHeight1)
        XtraScrollableControl61.Controls.Add(LabelControl114)
        XtraScrollableControl61.Controls.Add(LabelControl115)
        XtraScrollableControl61.Controls.Add(cmbPocket1)
        XtraScrollableControl61.Controls.Add(cmbPktWidth2)
        XtraScrollableControl61.Controls.Add(cmbPktHeight2)
        XtraScrollableControl61.Controls.Add(LabelControl116)
        XtraScrollableControl61.Controls.Add(cmbPocket8)
        XtraScrollableControl61.Controls.Add(cmbPocket2)
        XtraScrollableControl61.Controls.Add(LabelControl117)
        XtraScrollableControl61.Controls.Add(cmbPktWidth3)
        XtraScrollableControl61.Controls.Add(cmbPktHeight8)
        XtraScrollableControl61.Controls.Add(cmbPktHeight3)
        XtraScrollableControl61.Controls.Add(cmbPktWidth8)
        XtraScrollableControl61.Controls.Add(LabelControl118)
        XtraScrollableControl61.Controls.Add(cmbPocket7)
        XtraScrollableControl61.Controls.Add(cmbPocket3)
        XtraScrollableControl61.Controls.Add(LabelControl119)
        XtraScrollableControl61.Controls.Add(cmbPktWidth4)
        XtraScrollableControl61.Controls.Add(cmbPktHeight7)
        XtraScrollableControl61.Controls.Add(cmbPktHeight4)
        XtraScrollableControl61.Controls.Add(cmbPktWidth7)
        XtraScrollableControl61.Controls.Add(LabelControl120)
        XtraScrollableControl61.Controls.Add(cmbPocket6)
        XtraScrollableControl61.Controls.Add(cmbPocket4)
        XtraScrollableControl61.Controls.Add(LabelControl121)
        XtraScrollableControl61.Controls.Add(cmbPktWidth5)
        XtraScrollableControl61.Controls.Add(cmbPktHeight6)
        XtraScrollableControl61.Controls.Add(cmbPktHeight5)
        XtraScrollableControl61.Controls.Add(cmbPktWidth6)
        XtraScrollableControl61.Controls.Add(LabelControl122)
        XtraScrollableControl61.Controls.Add(cmbPocket5)
        XtraScrollableControl61.Dock = DockStyle.Fill
        XtraScrollableControl61.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl61.Location = New Point(2, 23)
        XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl61.Name = "XtraScrollableControl61"
        XtraScrollableControl61.Size = New Size(352, 588)
        XtraScrollableControl61.TabIndex = 0
        LabelControl113.Appearance.Font = New Font("Verdana", 10.0!)
        LabelControl113.Appearance.Options.UseFont = True
        LabelControl113.Location = New Point(18, 18)
        LabelControl113.Name = "LabelControl113"
        LabelControl113.Size = New Size(64, 16)
        LabelControl113.TabIndex = 31
        LabelControl113.Text = "Pocket 1:"
        cmbPktWidth1.Enabled = False
        cmbPktWidth1.Location = New Point(268, 43)
        cmbPktWidth1.Name = "cmbPktWidth1"
        cmbPktWidth1.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktWidth1.Properties.Appearance.Options.UseFont = True
        cmbPktWidth1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPktWidth1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth1.Properties.DropDownRows = 15
        cmbPktWidth1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth1.Size = New Size(63, 22)
        cmbPktWidth1.TabIndex = 29
        cmbPktWidth1.Tag = "1"
        cmbPktHeight1.Enabled = False
        cmbPktHeight1.Location = New Point(192, 43)
        cmbPktHeight1.Name = "cmbPktHeight1"
        cmbPktHeight1.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktHeight1.Properties.Appearance.Options.UseFont = True
        cmbPktHeight1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPktHeight1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight1.Properties.DropDownRows = 15
        cmbPktHeight1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight1.Size = New Size(63, 22)
        cmbPktHeight1.TabIndex = 28
        cmbPktHeight1.Tag = "1"
        LabelControl114.Appearance.Font = New Font("Verdana", 10.0!)
        LabelControl114.Appearance.Options.UseFont = True
        LabelControl114.Location = New Point(281, 11)
        LabelControl114.Name = "LabelControl114"
        LabelControl114.Size = New Size(44, 16)
        LabelControl114.TabIndex = 30
        LabelControl114.Text = "Width:"
        LabelControl115.Appearance.Font = New Font("Verdana", 10.0!)
        LabelControl115.Appearance.Options.UseFont = True
        LabelControl115.Location = New Point(201, 11)
        LabelControl115.Name = "LabelControl115"
        LabelControl115.Size = New Size(48, 16)
        LabelControl115.TabIndex = 31
        LabelControl115.Text = "Height:"
        cmbPocket1.Location = New Point(18, 43)
        cmbPocket1.Name = "cmbPocket1"
        cmbPocket1.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPocket1.Properties.Appearance.Options.UseFont = True
        cmbPocket1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPocket1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket1.Properties.DropDownRows = 25
        cmbPocket1.Size = New Size(148, 22)
        cmbPocket1.TabIndex = 20
        cmbPocket1.Tag = "1"
        cmbPktWidth2.Enabled = False
        cmbPktWidth2.Location = New Point(268, 113)
        cmbPktWidth2.Name = "cmbPktWidth2"
        cmbPktWidth2.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktWidth2.Properties.Appearance.Options.UseFont = True
        cmbPktWidth2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPktWidth2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth2.Properties.DropDownRows = 15
        cmbPktWidth2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth2.Size = New Size(63, 22)
        cmbPktWidth2.TabIndex = 34
        cmbPktWidth2.Tag = "2"
        cmbPktHeight2.Enabled = False
        cmbPktHeight2.Location = New Point(192, 113)
        cmbPktHeight2.Name = "cmbPktHeight2"
        cmbPktHeight2.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktHeight2.Properties.Appearance.Options.UseFont = True
        cmbPktHeight2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPktHeight2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight2.Properties.DropDownRows = 15
        cmbPktHeight2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight2.Size = New Size(63, 22)
        cmbPktHeight2.TabIndex = 33
        cmbPktHeight2.Tag = "2"
        LabelControl116.Appearance.Font = New Font("Verdana", 10.0!)
        LabelControl116.Appearance.Options.UseFont = True
        LabelControl116.Location = New Point(18, 88)
        LabelControl116.Name = "LabelControl116"
        LabelControl116.Size = New Size(64, 16)
        LabelControl116.TabIndex = 35
        LabelControl116.Text = "Pocket 2:"
        cmbPocket8.Location = New Point(18, 533)
        cmbPocket8.Name = "cmbPocket8"
        cmbPocket8.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPocket8.Properties.Appearance.Options.UseFont = True
        cmbPocket8.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPocket8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket8.Properties.DropDownRows = 25
        cmbPocket8.Size = New Size(148, 22)
        cmbPocket8.TabIndex = 56
        cmbPocket8.Tag = "8"
        cmbPocket2.Location = New Point(18, 113)
        cmbPocket2.Name = "cmbPocket2"
        cmbPocket2.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPocket2.Properties.Appearance.Options.UseFont = True
        cmbPocket2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPocket2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket2.Properties.DropDownRows = 25
        cmbPocket2.Size = New Size(148, 22)
        cmbPocket2.TabIndex = 32
        cmbPocket2.Tag = "2"
        LabelControl117.Appearance.Font = New Font("Verdana", 10.0!)
        LabelControl117.Appearance.Options.UseFont = True
        LabelControl117.Location = New Point(18, 508)
        LabelControl117.Name = "LabelControl117"
        LabelControl117.Size = New Size(46, 16)
        LabelControl117.TabIndex = 59
        LabelControl117.Text = "Flap 4:"
        cmbPktWidth3.Enabled = False
        cmbPktWidth3.Location = New Point(268, 183)
        cmbPktWidth3.Name = "cmbPktWidth3"
        cmbPktWidth3.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktWidth3.Properties.Appearance.Options.UseFont = True
        cmbPktWidth3.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPktWidth3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth3.Properties.DropDownRows = 15
        cmbPktWidth3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth3.Size = New Size(63, 22)
        cmbPktWidth3.TabIndex = 38
        cmbPktWidth3.Tag = "3"
        cmbPktHeight8.Enabled = False
        cmbPktHeight8.Location = New Point(192, 533)
        cmbPktHeight8.Name = "cmbPktHeight8"
        cmbPktHeight8.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        cmbPktHeight8.Properties.Appearance.Options.UseFont = True
        cmbPktHeight8.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
    End Sub

End Class
