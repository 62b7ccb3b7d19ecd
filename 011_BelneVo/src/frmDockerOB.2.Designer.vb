Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        Me.cboSFType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sew Lines", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Lines", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Internal Lines", 2, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Internal Cut Outs", 3, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dart Legs", 4, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grainlines", 5, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Mirror Lines", "6", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bias Grainlines", "7", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Fold Lines", 8, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Text", "10", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Notches", 11, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Symbols", "12", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Rules", "13", -1)})
        Me.cboSFType.Size = New System.Drawing.Size(185, 22)
        Me.cboSFType.TabIndex = 264
        '
        'chbtnSFWidth4
        '
        Me.chbtnSFWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth4.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnSFWidth4.GroupIndex = 5
        Me.chbtnSFWidth4.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth4.Location = New System.Drawing.Point(176, 222)
        Me.chbtnSFWidth4.Name = "chbtnSFWidth4"
        Me.chbtnSFWidth4.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth4.TabIndex = 258
        Me.chbtnSFWidth4.TabStop = False
        Me.chbtnSFWidth4.Tag = "4"
        '
        'chbtnSFWidth3
        '
        Me.chbtnSFWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth3.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnSFWidth3.GroupIndex = 5
        Me.chbtnSFWidth3.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth3.Location = New System.Drawing.Point(138, 222)
        Me.chbtnSFWidth3.Name = "chbtnSFWidth3"
        Me.chbtnSFWidth3.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth3.TabIndex = 257
        Me.chbtnSFWidth3.TabStop = False
        Me.chbtnSFWidth3.Tag = "3"
        '
        'chbtnSFWidth2
        '
        Me.chbtnSFWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth2.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnSFWidth2.GroupIndex = 5
        Me.chbtnSFWidth2.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth2.Location = New System.Drawing.Point(100, 222)
        Me.chbtnSFWidth2.Name = "chbtnSFWidth2"
        Me.chbtnSFWidth2.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth2.TabIndex = 256
        Me.chbtnSFWidth2.TabStop = False
        Me.chbtnSFWidth2.Tag = "2"
        '
        'chbtnSFWidth1
        '
        Me.chbtnSFWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth1.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnSFWidth1.GroupIndex = 5
        Me.chbtnSFWidth1.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth1.Location = New System.Drawing.Point(62, 222)
        Me.chbtnSFWidth1.Name = "chbtnSFWidth1"
        Me.chbtnSFWidth1.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth1.TabIndex = 255
        Me.chbtnSFWidth1.TabStop = False
        Me.chbtnSFWidth1.Tag = "1"
        '
        'chbtnSFWidth0
        '
        Me.chbtnSFWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnSFWidth0.Appearance.Options.UseBackColor = True
        Me.chbtnSFWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnSFWidth0.GroupIndex = 5
        Me.chbtnSFWidth0.ImageOptions.Image = CType(resources.GetObject("chbtnSFWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnSFWidth0.Location = New System.Drawing.Point(24, 222)
        Me.chbtnSFWidth0.Name = "chbtnSFWidth0"
        Me.chbtnSFWidth0.Size = New System.Drawing.Size(32, 32)
        Me.chbtnSFWidth0.TabIndex = 254
        Me.chbtnSFWidth0.TabStop = False
        Me.chbtnSFWidth0.Tag = "0"
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.Color.Transparent
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label3_3.Location = New System.Drawing.Point(15, 193)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(101, 16)
        Me._Label3_3.TabIndex = 245
        Me._Label3_3.Text = "Object Width:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(16, 128)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(97, 16)
        Me.Label65.TabIndex = 244
        Me.Label65.Text = "Object Style:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(18, 67)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(95, 16)
        Me.Label64.TabIndex = 243
        Me.Label64.Text = "Object Type:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(18, 12)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 16)
        Me.Label63.TabIndex = 242
        Me.Label63.Text = "Object:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.Location = New System.Drawing.Point(33, 267)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl22.TabIndex = 110
        '
        'fraPS
        '
        Me.fraPS.Appearance.BackColor = System.Drawing.Color.White
        Me.fraPS.Appearance.Options.UseBackColor = True
        Me.fraPS.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPS.AppearanceCaption.Options.UseFont = True
        Me.fraPS.Controls.Add(Me.XtraScrollableControl17)
        Me.fraPS.Location = New System.Drawing.Point(7, 15)
        Me.fraPS.Name = "fraPS"
        Me.fraPS.Size = New System.Drawing.Size(463, 417)
        Me.fraPS.TabIndex = 239
        Me.fraPS.Text = "Place Symbols"
        Me.fraPS.Visible = False
        '
        'XtraScrollableControl17
        '
        Me.XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl17.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl17.Controls.Add(Me.LabelControl26)
        Me.XtraScrollableControl17.Controls.Add(Me.cboPSColorEdit)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPApply)
        Me.XtraScrollableControl17.Controls.Add(Me.optYPScale2)
        Me.XtraScrollableControl17.Controls.Add(Me.optYPScale1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPScale)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPRotate)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPFlip1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPFlip0)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPAlign)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPTilt1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPTilt0)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPDown1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPUp1)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPDown0)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPDelete)
        Me.XtraScrollableControl17.Controls.Add(Me.cmdYPUp0)
        Me.XtraScrollableControl17.Controls.Add(Me.chkYP)
        Me.XtraScrollableControl17.Controls.Add(Me.optYPDirection1)
        Me.XtraScrollableControl17.Controls.Add(Me.optYPDirection0)
        Me.XtraScrollableControl17.Controls.Add(Me.cboYP)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYP0)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYP1)
        Me.XtraScrollableControl17.Controls.Add(Me.Label37)
        Me.XtraScrollableControl17.Controls.Add(Me.Label38)
        Me.XtraScrollableControl17.Controls.Add(Me.Label39)
        Me.XtraScrollableControl17.Controls.Add(Me.Label40)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYPOffset)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYPCopies)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYPDiam)
        Me.XtraScrollableControl17.Controls.Add(Me.Label67)
        Me.XtraScrollableControl17.Controls.Add(Me.Label35)
        Me.XtraScrollableControl17.Controls.Add(Me.Label36)
        Me.XtraScrollableControl17.Controls.Add(Me._Label16_4)
        Me.XtraScrollableControl17.Controls.Add(Me._Label16_3)
        Me.XtraScrollableControl17.Controls.Add(Me._Label16_2)
        Me.XtraScrollableControl17.Controls.Add(Me._Label16_5)
        Me.XtraScrollableControl17.Controls.Add(Me.txtYPLength)
        Me.XtraScrollableControl17.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl17.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl17.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl17.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl17.Name = "XtraScrollableControl17"
        Me.XtraScrollableControl17.Size = New System.Drawing.Size(459, 392)
        Me.XtraScrollableControl17.TabIndex = 0
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(24, 311)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(193, 2)
        Me.LabelControl26.TabIndex = 402
        '
        'cboPSColorEdit
        '
        Me.cboPSColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboPSColorEdit.Location = New System.Drawing.Point(33, 208)
        Me.cboPSColorEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboPSColorEdit.Name = "cboPSColorEdit"
        Me.cboPSColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPSColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboPSColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSColorEdit.Properties.ShowCustomColors = False
        Me.cboPSColorEdit.Properties.ShowSystemColors = False
        Me.cboPSColorEdit.Size = New System.Drawing.Size(160, 22)
        Me.cboPSColorEdit.TabIndex = 401
        '
        'cmdYPApply
        '
        Me.cmdYPApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPApply.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPApply.Appearance.Options.UseBackColor = True
        Me.cmdYPApply.Appearance.Options.UseFont = True
        Me.cmdYPApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPApply.AppearanceHovered.Options.UseFont = True
        Me.cmdYPApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdYPApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPApply.AppearancePressed.Options.UseFont = True
        Me.cmdYPApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdYPApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPApply.ImageOptions.Image = CType(resources.GetObject("cmdYPApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.cmdYPApply.Location = New System.Drawing.Point(27, 319)
        Me.cmdYPApply.Name = "cmdYPApply"
        Me.cmdYPApply.Size = New System.Drawing.Size(85, 42)
        Me.cmdYPApply.TabIndex = 396
        Me.cmdYPApply.Text = "Place"
        '
        'optYPScale2
        '
        Me.optYPScale2.Location = New System.Drawing.Point(352, 27)
        Me.optYPScale2.Name = "optYPScale2"
        Me.optYPScale2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPScale2.Properties.Appearance.Options.UseFont = True
        Me.optYPScale2.Properties.Caption = "Grow"
        Me.optYPScale2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPScale2.Properties.RadioGroupIndex = 1
        Me.optYPScale2.Size = New System.Drawing.Size(66, 20)
        Me.optYPScale2.TabIndex = 284
        Me.optYPScale2.TabStop = False
        Me.optYPScale2.Tag = "2"
        '
        'optYPScale1
        '
        Me.optYPScale1.Location = New System.Drawing.Point(256, 27)
        Me.optYPScale1.Name = "optYPScale1"
        Me.optYPScale1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPScale1.Properties.Appearance.Options.UseFont = True
        Me.optYPScale1.Properties.Caption = "Shrink"
        Me.optYPScale1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPScale1.Properties.RadioGroupIndex = 1
        Me.optYPScale1.Size = New System.Drawing.Size(76, 20)
        Me.optYPScale1.TabIndex = 283
        Me.optYPScale1.TabStop = False
        Me.optYPScale1.Tag = "1"
        '
        'cmdYPScale
        '
        Me.cmdYPScale.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPScale.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPScale.Appearance.Options.UseBackColor = True
        Me.cmdYPScale.Appearance.Options.UseFont = True
        Me.cmdYPScale.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPScale.ImageOptions.Image = CType(resources.GetObject("cmdYPScale.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPScale.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPScale.Location = New System.Drawing.Point(387, 56)
        Me.cmdYPScale.Name = "cmdYPScale"
        Me.cmdYPScale.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPScale.TabIndex = 282
        Me.cmdYPScale.ToolTip = "Scale Symbol"
        '
        'cmdYPRotate
        '
        Me.cmdYPRotate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPRotate.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPRotate.Appearance.Options.UseBackColor = True
        Me.cmdYPRotate.Appearance.Options.UseFont = True
        Me.cmdYPRotate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPRotate.ImageOptions.Image = CType(resources.GetObject("cmdYPRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPRotate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPRotate.Location = New System.Drawing.Point(376, 319)
        Me.cmdYPRotate.Name = "cmdYPRotate"
        Me.cmdYPRotate.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPRotate.TabIndex = 281
        Me.cmdYPRotate.ToolTip = "Rotate"
        '
        'cmdYPFlip1
        '
        Me.cmdYPFlip1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPFlip1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPFlip1.Appearance.Options.UseBackColor = True
        Me.cmdYPFlip1.Appearance.Options.UseFont = True
        Me.cmdYPFlip1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPFlip1.ImageOptions.Image = CType(resources.GetObject("cmdYPFlip1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPFlip1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPFlip1.Location = New System.Drawing.Point(325, 319)
        Me.cmdYPFlip1.Name = "cmdYPFlip1"
        Me.cmdYPFlip1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPFlip1.TabIndex = 280
        Me.cmdYPFlip1.ToolTip = "Flip Vertical"
        '
        'cmdYPFlip0
        '
        Me.cmdYPFlip0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPFlip0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPFlip0.Appearance.Options.UseBackColor = True
        Me.cmdYPFlip0.Appearance.Options.UseFont = True
        Me.cmdYPFlip0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPFlip0.ImageOptions.Image = CType(resources.GetObject("cmdYPFlip0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPFlip0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPFlip0.Location = New System.Drawing.Point(273, 319)
        Me.cmdYPFlip0.Name = "cmdYPFlip0"
        Me.cmdYPFlip0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPFlip0.TabIndex = 279
        Me.cmdYPFlip0.ToolTip = "Flip Horizontal"
        '
        'cmdYPAlign
        '
        Me.cmdYPAlign.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPAlign.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPAlign.Appearance.Options.UseBackColor = True
        Me.cmdYPAlign.Appearance.Options.UseFont = True
        Me.cmdYPAlign.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPAlign.ImageOptions.Image = CType(resources.GetObject("cmdYPAlign.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPAlign.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPAlign.Location = New System.Drawing.Point(376, 267)
        Me.cmdYPAlign.Name = "cmdYPAlign"
        Me.cmdYPAlign.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPAlign.TabIndex = 278
        Me.cmdYPAlign.ToolTip = "Align"
        '
        'cmdYPTilt1
        '
        Me.cmdYPTilt1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPTilt1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPTilt1.Appearance.Options.UseBackColor = True
        Me.cmdYPTilt1.Appearance.Options.UseFont = True
        Me.cmdYPTilt1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPTilt1.ImageOptions.Image = CType(resources.GetObject("cmdYPTilt1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPTilt1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPTilt1.Location = New System.Drawing.Point(325, 267)
        Me.cmdYPTilt1.Name = "cmdYPTilt1"
        Me.cmdYPTilt1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPTilt1.TabIndex = 277
        Me.cmdYPTilt1.ToolTip = "Tilt Plus"
        '
        'cmdYPTilt0
        '
        Me.cmdYPTilt0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPTilt0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPTilt0.Appearance.Options.UseBackColor = True
        Me.cmdYPTilt0.Appearance.Options.UseFont = True
        Me.cmdYPTilt0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPTilt0.ImageOptions.Image = CType(resources.GetObject("cmdYPTilt0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPTilt0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPTilt0.Location = New System.Drawing.Point(273, 267)
        Me.cmdYPTilt0.Name = "cmdYPTilt0"
        Me.cmdYPTilt0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPTilt0.TabIndex = 276
        Me.cmdYPTilt0.ToolTip = "Tilt Minus"
        '
        'cmdYPDown1
        '
        Me.cmdYPDown1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDown1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDown1.Appearance.Options.UseBackColor = True
        Me.cmdYPDown1.Appearance.Options.UseFont = True
        Me.cmdYPDown1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPDown1.ImageOptions.Image = CType(resources.GetObject("cmdYPDown1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDown1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPDown1.Location = New System.Drawing.Point(403, 192)
        Me.cmdYPDown1.Name = "cmdYPDown1"
        Me.cmdYPDown1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPDown1.TabIndex = 275
        '
        'cmdYPUp1
        '
        Me.cmdYPUp1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPUp1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPUp1.Appearance.Options.UseBackColor = True
        Me.cmdYPUp1.Appearance.Options.UseFont = True
        Me.cmdYPUp1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPUp1.ImageOptions.Image = CType(resources.GetObject("cmdYPUp1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPUp1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPUp1.Location = New System.Drawing.Point(355, 186)
        Me.cmdYPUp1.Name = "cmdYPUp1"
        Me.cmdYPUp1.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPUp1.TabIndex = 274
        '
        'cmdYPDown0
        '
        Me.cmdYPDown0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDown0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDown0.Appearance.Options.UseBackColor = True
        Me.cmdYPDown0.Appearance.Options.UseFont = True
        Me.cmdYPDown0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPDown0.ImageOptions.Image = CType(resources.GetObject("cmdYPDown0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDown0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPDown0.Location = New System.Drawing.Point(403, 126)
        Me.cmdYPDown0.Name = "cmdYPDown0"
        Me.cmdYPDown0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPDown0.TabIndex = 273
        '
        'cmdYPDelete
        '
        Me.cmdYPDelete.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPDelete.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPDelete.Appearance.Options.UseBackColor = True
        Me.cmdYPDelete.Appearance.Options.UseFont = True
        Me.cmdYPDelete.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPDelete.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPDelete.AppearanceHovered.Options.UseFont = True
        Me.cmdYPDelete.AppearanceHovered.Options.UseForeColor = True
        Me.cmdYPDelete.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdYPDelete.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdYPDelete.AppearancePressed.Options.UseFont = True
        Me.cmdYPDelete.AppearancePressed.Options.UseForeColor = True
        Me.cmdYPDelete.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPDelete.ImageOptions.Image = CType(resources.GetObject("cmdYPDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPDelete.Location = New System.Drawing.Point(117, 319)
        Me.cmdYPDelete.Name = "cmdYPDelete"
        Me.cmdYPDelete.Size = New System.Drawing.Size(99, 42)
        Me.cmdYPDelete.TabIndex = 272
        Me.cmdYPDelete.Text = "Delete"
        '
        'cmdYPUp0
        '
        Me.cmdYPUp0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdYPUp0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYPUp0.Appearance.Options.UseBackColor = True
        Me.cmdYPUp0.Appearance.Options.UseFont = True
        Me.cmdYPUp0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdYPUp0.ImageOptions.Image = CType(resources.GetObject("cmdYPUp0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdYPUp0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.BottomCenter
        Me.cmdYPUp0.Location = New System.Drawing.Point(355, 124)
        Me.cmdYPUp0.Name = "cmdYPUp0"
        Me.cmdYPUp0.Size = New System.Drawing.Size(42, 42)
        Me.cmdYPUp0.TabIndex = 272
        '
        'chkYP
        '
        Me.chkYP.Location = New System.Drawing.Point(271, 63)
        Me.chkYP.Name = "chkYP"
        Me.chkYP.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYP.Properties.Appearance.Options.UseFont = True
        Me.chkYP.Properties.Caption = "Proportional"
        Me.chkYP.Size = New System.Drawing.Size(111, 20)
        Me.chkYP.TabIndex = 271
        '
        'optYPDirection1
        '
        Me.optYPDirection1.Location = New System.Drawing.Point(111, 278)
        Me.optYPDirection1.Name = "optYPDirection1"
        Me.optYPDirection1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPDirection1.Properties.Appearance.Options.UseFont = True
        Me.optYPDirection1.Properties.Caption = "Horizontal"
        Me.optYPDirection1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPDirection1.Properties.RadioGroupIndex = 2
        Me.optYPDirection1.Size = New System.Drawing.Size(102, 20)
        Me.optYPDirection1.TabIndex = 270
        Me.optYPDirection1.TabStop = False
        Me.optYPDirection1.Tag = "1"
        '
        'optYPDirection0
        '
        Me.optYPDirection0.Location = New System.Drawing.Point(17, 278)
        Me.optYPDirection0.Name = "optYPDirection0"
        Me.optYPDirection0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYPDirection0.Properties.Appearance.Options.UseFont = True
        Me.optYPDirection0.Properties.Caption = "Vertical"
        Me.optYPDirection0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYPDirection0.Properties.RadioGroupIndex = 2
        Me.optYPDirection0.Size = New System.Drawing.Size(83, 20)
        Me.optYPDirection0.TabIndex = 269
        Me.optYPDirection0.TabStop = False
        Me.optYPDirection0.Tag = "0"
        '
        'cboYP
        '
        Me.cboYP.Location = New System.Drawing.Point(14, 40)
        Me.cboYP.Name = "cboYP"
        Me.cboYP.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYP.Properties.Appearance.Options.UseFont = True
        Me.cboYP.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYP.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboYP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYP.Properties.DropDownRows = 20
        Me.cboYP.Size = New System.Drawing.Size(181, 22)
        Me.cboYP.TabIndex = 268
        '
        'txtYP0
        '
        Me.txtYP0.CharacterOnly = False
        Me.txtYP0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYP0.EnterKey = False
        Me.txtYP0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYP0.Location = New System.Drawing.Point(282, 136)
        Me.txtYP0.Mandatory = False
        Me.txtYP0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYP0.Name = "txtYP0"
        Me.txtYP0.NumericOnly = True
        Me.txtYP0.ReplaceApostrophe = False
        Me.txtYP0.ReplaceChar = False
        Me.txtYP0.ReplacePeriod = False
        Me.txtYP0.SelectAllText = False
        Me.txtYP0.Size = New System.Drawing.Size(32, 23)
        Me.txtYP0.TabIndex = 267
        Me.txtYP0.Text = "0"
        Me.txtYP0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYP1
        '
        Me.txtYP1.CharacterOnly = False
        Me.txtYP1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYP1.EnterKey = False
        Me.txtYP1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYP1.Location = New System.Drawing.Point(284, 199)
        Me.txtYP1.Mandatory = False
        Me.txtYP1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYP1.Name = "txtYP1"
        Me.txtYP1.NumericOnly = True
        Me.txtYP1.ReplaceApostrophe = False
        Me.txtYP1.ReplaceChar = False
        Me.txtYP1.ReplacePeriod = False
        Me.txtYP1.SelectAllText = False
        Me.txtYP1.Size = New System.Drawing.Size(32, 23)
        Me.txtYP1.TabIndex = 266
        Me.txtYP1.Text = "0"
        Me.txtYP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(319, 140)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(21, 16)
        Me.Label37.TabIndex = 265
        Me.Label37.Text = "%"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(319, 201)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 16)
        Me.Label38.TabIndex = 264
        Me.Label38.Text = "%"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(254, 110)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(73, 16)
        Me.Label39.TabIndex = 262
        Me.Label39.Text = "Horizontal"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(255, 171)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 16)
        Me.Label40.TabIndex = 263
        Me.Label40.Text = "Vertical"
        '
        'txtYPOffset
        '
        Me.txtYPOffset.CharacterOnly = False
        Me.txtYPOffset.Enabled = False
        Me.txtYPOffset.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPOffset.EnterKey = False
        Me.txtYPOffset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPOffset.Location = New System.Drawing.Point(134, 152)
        Me.txtYPOffset.Mandatory = False
        Me.txtYPOffset.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPOffset.Name = "txtYPOffset"
        Me.txtYPOffset.NumericOnly = True
        Me.txtYPOffset.ReplaceApostrophe = False
        Me.txtYPOffset.ReplaceChar = False
        Me.txtYPOffset.ReplacePeriod = False
        Me.txtYPOffset.SelectAllText = False
        Me.txtYPOffset.Size = New System.Drawing.Size(61, 23)
        Me.txtYPOffset.TabIndex = 255
        Me.txtYPOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYPCopies
        '
        Me.txtYPCopies.CharacterOnly = False
        Me.txtYPCopies.Enabled = False
        Me.txtYPCopies.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPCopies.EnterKey = False
        Me.txtYPCopies.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPCopies.Location = New System.Drawing.Point(134, 126)
        Me.txtYPCopies.Mandatory = False
        Me.txtYPCopies.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPCopies.Name = "txtYPCopies"
        Me.txtYPCopies.NumericOnly = True
        Me.txtYPCopies.ReplaceApostrophe = False
        Me.txtYPCopies.ReplaceChar = False
        Me.txtYPCopies.ReplacePeriod = False
        Me.txtYPCopies.SelectAllText = False
        Me.txtYPCopies.Size = New System.Drawing.Size(61, 23)
        Me.txtYPCopies.TabIndex = 254
        Me.txtYPCopies.Text = "1"
        Me.txtYPCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYPDiam
        '
        Me.txtYPDiam.CharacterOnly = False
        Me.txtYPDiam.Enabled = False
        Me.txtYPDiam.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPDiam.EnterKey = False
        Me.txtYPDiam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPDiam.Location = New System.Drawing.Point(134, 100)
        Me.txtYPDiam.Mandatory = False
        Me.txtYPDiam.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPDiam.Name = "txtYPDiam"
        Me.txtYPDiam.NumericOnly = True
        Me.txtYPDiam.ReplaceApostrophe = False
        Me.txtYPDiam.ReplaceChar = False
        Me.txtYPDiam.ReplacePeriod = False
        Me.txtYPDiam.SelectAllText = False
        Me.txtYPDiam.Size = New System.Drawing.Size(61, 23)
        Me.txtYPDiam.TabIndex = 253
        Me.txtYPDiam.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.White
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(11, 183)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(47, 16)
        Me.Label67.TabIndex = 261
        Me.Label67.Text = "Color:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(15, 249)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(72, 16)
        Me.Label35.TabIndex = 261
        Me.Label35.Text = "Direction:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(13, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(108, 16)
        Me.Label36.TabIndex = 260
        Me.Label36.Text = "Select Symbol:"
        '
        '_Label16_4
        '
        Me._Label16_4.AutoSize = True
        Me._Label16_4.BackColor = System.Drawing.Color.White
        Me._Label16_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_4.Location = New System.Drawing.Point(8, 128)
        Me._Label16_4.Name = "_Label16_4"
        Me._Label16_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_4.Size = New System.Drawing.Size(57, 16)
        Me._Label16_4.TabIndex = 259
        Me._Label16_4.Text = "Copies:"
        '
        '_Label16_3
        '
        Me._Label16_3.AutoSize = True
        Me._Label16_3.BackColor = System.Drawing.Color.White
        Me._Label16_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_3.Location = New System.Drawing.Point(9, 155)
        Me._Label16_3.Name = "_Label16_3"
        Me._Label16_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_3.Size = New System.Drawing.Size(85, 16)
        Me._Label16_3.TabIndex = 258
        Me._Label16_3.Text = "Offset Dist:"
        '
        '_Label16_2
        '
        Me._Label16_2.AutoSize = True
        Me._Label16_2.BackColor = System.Drawing.Color.White
        Me._Label16_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_2.Location = New System.Drawing.Point(9, 103)
        Me._Label16_2.Name = "_Label16_2"
        Me._Label16_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_2.Size = New System.Drawing.Size(72, 16)
        Me._Label16_2.TabIndex = 257
        Me._Label16_2.Text = "Diameter:"
        '
        '_Label16_5
        '
        Me._Label16_5.AutoSize = True
        Me._Label16_5.BackColor = System.Drawing.Color.White
        Me._Label16_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label16_5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label16_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label16_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label16_5.Location = New System.Drawing.Point(9, 78)
        Me._Label16_5.Name = "_Label16_5"
        Me._Label16_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label16_5.Size = New System.Drawing.Size(59, 16)
        Me._Label16_5.TabIndex = 256
        Me._Label16_5.Text = "Length:"
        '
        'txtYPLength
        '
        Me.txtYPLength.CharacterOnly = False
        Me.txtYPLength.Enabled = False
        Me.txtYPLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYPLength.EnterKey = False
        Me.txtYPLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYPLength.Location = New System.Drawing.Point(134, 75)
        Me.txtYPLength.Mandatory = False
        Me.txtYPLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYPLength.Name = "txtYPLength"
        Me.txtYPLength.NumericOnly = True
        Me.txtYPLength.ReplaceApostrophe = False
        Me.txtYPLength.ReplaceChar = False
        Me.txtYPLength.ReplacePeriod = False
        Me.txtYPLength.SelectAllText = False
        Me.txtYPLength.Size = New System.Drawing.Size(61, 23)
        Me.txtYPLength.TabIndex = 252
        Me.txtYPLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(235, 23)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(2, 325)
        Me.LabelControl21.TabIndex = 110
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.Gainsboro
    End Sub
End Class
