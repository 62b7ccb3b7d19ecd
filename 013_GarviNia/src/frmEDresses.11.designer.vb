Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Me.tabExtras.Size = New System.Drawing.Size(846, 706)
        Me.tabExtras.Text = "X"
        Me.optBClosure5.Location = New System.Drawing.Point(183, 447)
        Me.optBClosure5.Name = "optBClosure5"
        Me.optBClosure5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure5.Properties.Appearance.Options.UseFont = True
        Me.optBClosure5.Properties.Caption = "Back Opening"
        Me.optBClosure5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure5.Properties.RadioGroupIndex = 1
        Me.optBClosure5.Size = New System.Drawing.Size(125, 20)
        Me.optBClosure5.TabIndex = 393
        Me.optBClosure5.TabStop = False
        Me.optBClosure5.Tag = "5"
        Me.optBClosure5.Visible = False
        '
        'grpCollarStyle
        '
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(327, 383)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(131, 134)
        Me.grpCollarStyle.TabIndex = 62
        Me.grpCollarStyle.Text = "Style Line"
        Me.grpCollarStyle.Visible = False
        '
        'XtraScrollableControl31
        '
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine1)
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine3)
        Me.XtraScrollableControl31.Controls.Add(Me.optCollarLine2)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(127, 109)
        Me.XtraScrollableControl31.TabIndex = 0
        '
        'optCollarLine1
        '
        Me.optCollarLine1.EditValue = True
        Me.optCollarLine1.Enabled = False
        Me.optCollarLine1.Location = New System.Drawing.Point(12, 9)
        Me.optCollarLine1.Name = "optCollarLine1"
        Me.optCollarLine1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine1.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine1.Properties.Caption = "Straight"
        Me.optCollarLine1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine1.Properties.RadioGroupIndex = 1
        Me.optCollarLine1.Size = New System.Drawing.Size(86, 20)
        Me.optCollarLine1.TabIndex = 22
        Me.optCollarLine1.Tag = "1"
        '
        'optCollarLine3
        '
        Me.optCollarLine3.Enabled = False
        Me.optCollarLine3.Location = New System.Drawing.Point(12, 63)
        Me.optCollarLine3.Name = "optCollarLine3"
        Me.optCollarLine3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine3.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine3.Properties.Caption = "Scalloped"
        Me.optCollarLine3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine3.Properties.RadioGroupIndex = 1
        Me.optCollarLine3.Size = New System.Drawing.Size(99, 20)
        Me.optCollarLine3.TabIndex = 1
        Me.optCollarLine3.TabStop = False
        Me.optCollarLine3.Tag = "3"
        '
        'optCollarLine2
        '
        Me.optCollarLine2.Enabled = False
        Me.optCollarLine2.Location = New System.Drawing.Point(12, 36)
        Me.optCollarLine2.Name = "optCollarLine2"
        Me.optCollarLine2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCollarLine2.Properties.Appearance.Options.UseFont = True
        Me.optCollarLine2.Properties.Caption = "Curved"
        Me.optCollarLine2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCollarLine2.Properties.RadioGroupIndex = 1
        Me.optCollarLine2.Size = New System.Drawing.Size(86, 20)
        Me.optCollarLine2.TabIndex = 0
        Me.optCollarLine2.TabStop = False
        Me.optCollarLine2.Tag = "2"
        '
        'cmbCollarBandHeight
        '
        Me.cmbCollarBandHeight.Enabled = False
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(346, 614)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandHeight.TabIndex = 61
        Me.cmbCollarBandHeight.Visible = False
        '
        'optBClosure20
        '
        Me.optBClosure20.Location = New System.Drawing.Point(177, 414)
        Me.optBClosure20.Name = "optBClosure20"
        Me.optBClosure20.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure20.Properties.Appearance.Options.UseFont = True
        Me.optBClosure20.Properties.Caption = "Back Opening"
        Me.optBClosure20.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure20.Properties.RadioGroupIndex = 1
        Me.optBClosure20.Size = New System.Drawing.Size(131, 20)
        Me.optBClosure20.TabIndex = 392
        Me.optBClosure20.TabStop = False
        Me.optBClosure20.Tag = "20"
        Me.optBClosure20.Visible = False
        '
        'cmbCollarBandWidth
        '
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(346, 581)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandWidth.TabIndex = 60
        Me.cmbCollarBandWidth.Visible = False
        '
        'optBWaistStyle3
        '
        Me.optBWaistStyle3.Enabled = False
        Me.optBWaistStyle3.Location = New System.Drawing.Point(33, 398)
        Me.optBWaistStyle3.Name = "optBWaistStyle3"
        Me.optBWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistStyle3.Properties.Appearance.Options.UseFont = True
        Me.optBWaistStyle3.Properties.Caption = "Pointed Down"
        Me.optBWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle3.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle3.Size = New System.Drawing.Size(103, 20)
        Me.optBWaistStyle3.TabIndex = 374
        Me.optBWaistStyle3.TabStop = False
        Me.optBWaistStyle3.Tag = "3"
        Me.optBWaistStyle3.Visible = False
        '
        'chkCollarBand
        '
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(205, 645)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(103, 20)
        Me.chkCollarBand.TabIndex = 59
        Me.chkCollarBand.Visible = False
        '
        'optFWaistStyle3
        '
        Me.optFWaistStyle3.Enabled = False
        Me.optFWaistStyle3.Location = New System.Drawing.Point(33, 368)
        Me.optFWaistStyle3.Name = "optFWaistStyle3"
        Me.optFWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistStyle3.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle3.Properties.Caption = "Pointed Down"
        Me.optFWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle3.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle3.Size = New System.Drawing.Size(103, 20)
        Me.optFWaistStyle3.TabIndex = 375
        Me.optFWaistStyle3.TabStop = False
        Me.optFWaistStyle3.Tag = "3"
        Me.optFWaistStyle3.Visible = False
        '
        'optSheathLength1
        '
        Me.optSheathLength1.Location = New System.Drawing.Point(867, 301)
        Me.optSheathLength1.Name = "optSheathLength1"
        Me.optSheathLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength1.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength1.Properties.Caption = "Short"
        Me.optSheathLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength1.Properties.RadioGroupIndex = 1
        Me.optSheathLength1.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength1.TabIndex = 146
        Me.optSheathLength1.TabStop = False
        Me.optSheathLength1.Tag = "1"
        Me.optSheathLength1.Visible = False
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(397, 335)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetWidth.TabIndex = 145
        Me.cmbGodetWidth.Visible = False
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(397, 304)
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        Me.cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetHeight.TabIndex = 144
        Me.cmbGodetHeight.Visible = False
        '
        'LabelControl84
        '
        Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl84.Appearance.Options.UseFont = True
        Me.LabelControl84.Location = New System.Drawing.Point(299, 336)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl84.TabIndex = 143
        Me.LabelControl84.Text = "Godet Width:"
        Me.LabelControl84.Visible = False
        '
        'LabelControl91
        '
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(299, 305)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl91.TabIndex = 142
        Me.LabelControl91.Text = "Godet Height:"
        Me.LabelControl91.Visible = False
        '
        'optSleeveHemShape7
        '
        Me.optSleeveHemShape7.Enabled = False
        Me.optSleeveHemShape7.Location = New System.Drawing.Point(434, 645)
        Me.optSleeveHemShape7.Name = "optSleeveHemShape7"
        Me.optSleeveHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape7.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape7.Properties.Caption = "Godet"
        Me.optSleeveHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape7.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape7.Size = New System.Drawing.Size(58, 20)
        Me.optSleeveHemShape7.TabIndex = 15
        Me.optSleeveHemShape7.TabStop = False
        Me.optSleeveHemShape7.Tag = "7"
        Me.optSleeveHemShape7.Visible = False
        '
        'cmbKickPleat
        '
        Me.cmbKickPleat.Enabled = False
        Me.cmbKickPleat.Location = New System.Drawing.Point(500, 445)
        Me.cmbKickPleat.Name = "cmbKickPleat"
        Me.cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKickPleat.Properties.Appearance.Options.UseFont = True
        Me.cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        Me.cmbKickPleat.TabIndex = 105
        Me.cmbKickPleat.Visible = False
        '
        'grpSlvGodet
        '
        Me.grpSlvGodet.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvGodet.Appearance.Options.UseBackColor = True
        Me.grpSlvGodet.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvGodet.AppearanceCaption.Options.UseFont = True
        Me.grpSlvGodet.Controls.Add(Me.XtraScrollableControl21)
        Me.grpSlvGodet.Location = New System.Drawing.Point(635, 500)
        Me.grpSlvGodet.Name = "grpSlvGodet"
        Me.grpSlvGodet.Size = New System.Drawing.Size(136, 121)
        Me.grpSlvGodet.TabIndex = 12
        Me.grpSlvGodet.Text = "Godet Style"
        Me.grpSlvGodet.Visible = False
        '
        'XtraScrollableControl21
        '
        Me.XtraScrollableControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl21.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet3)
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet2)
        Me.XtraScrollableControl21.Controls.Add(Me.optSleeveGodet1)
        Me.XtraScrollableControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl21.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl21.Name = "XtraScrollableControl21"
        Me.XtraScrollableControl21.Size = New System.Drawing.Size(132, 96)
        Me.XtraScrollableControl21.TabIndex = 0
        '
        'optSleeveGodet3
        '
        Me.optSleeveGodet3.Enabled = False
        Me.optSleeveGodet3.Location = New System.Drawing.Point(10, 57)
        Me.optSleeveGodet3.Name = "optSleeveGodet3"
        Me.optSleeveGodet3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet3.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet3.Properties.Caption = "Circle"
        Me.optSleeveGodet3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet3.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet3.Size = New System.Drawing.Size(108, 20)
        Me.optSleeveGodet3.TabIndex = 2
        Me.optSleeveGodet3.TabStop = False
        Me.optSleeveGodet3.Tag = "3"
        '
        'optSleeveGodet2
        '
        Me.optSleeveGodet2.Enabled = False
        Me.optSleeveGodet2.Location = New System.Drawing.Point(10, 32)
        Me.optSleeveGodet2.Name = "optSleeveGodet2"
        Me.optSleeveGodet2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet2.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet2.Properties.Caption = "Semi-Circle"
        Me.optSleeveGodet2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet2.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet2.Size = New System.Drawing.Size(108, 20)
        Me.optSleeveGodet2.TabIndex = 1
        Me.optSleeveGodet2.TabStop = False
        Me.optSleeveGodet2.Tag = "2"
        '
        'optSleeveGodet1
        '
        Me.optSleeveGodet1.EditValue = True
        Me.optSleeveGodet1.Enabled = False
        Me.optSleeveGodet1.Location = New System.Drawing.Point(10, 7)
        Me.optSleeveGodet1.Name = "optSleeveGodet1"
        Me.optSleeveGodet1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveGodet1.Properties.Appearance.Options.UseFont = True
        Me.optSleeveGodet1.Properties.Caption = "Triangle"
        Me.optSleeveGodet1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveGodet1.Properties.RadioGroupIndex = 1
        Me.optSleeveGodet1.Size = New System.Drawing.Size(108, 20)
        Me.optSleeveGodet1.TabIndex = 0
        Me.optSleeveGodet1.Tag = "1"
        '
        'optSleeveHemShape8
        '
        Me.optSleeveHemShape8.Enabled = False
        Me.optSleeveHemShape8.Location = New System.Drawing.Point(434, 620)
        Me.optSleeveHemShape8.Name = "optSleeveHemShape8"
        Me.optSleeveHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape8.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape8.Properties.Caption = "Wing Tip"
        Me.optSleeveHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape8.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape8.Size = New System.Drawing.Size(58, 20)
        Me.optSleeveHemShape8.TabIndex = 14
        Me.optSleeveHemShape8.TabStop = False
        Me.optSleeveHemShape8.Tag = "8"
        Me.optSleeveHemShape8.Visible = False
        '
        'cmbSleevePleatWidth
        '
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(856, 357)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleevePleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleevePleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(78, 22)
        Me.cmbSleevePleatWidth.TabIndex = 35
        Me.cmbSleevePleatWidth.Visible = False
        '
        'optSleeveHemShape6
        '
        Me.optSleeveHemShape6.Enabled = False
        Me.optSleeveHemShape6.Location = New System.Drawing.Point(434, 595)
        Me.optSleeveHemShape6.Name = "optSleeveHemShape6"
        Me.optSleeveHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape6.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape6.Properties.Caption = "Pointed"
        Me.optSleeveHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape6.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape6.Size = New System.Drawing.Size(58, 20)
        Me.optSleeveHemShape6.TabIndex = 13
        Me.optSleeveHemShape6.TabStop = False
        Me.optSleeveHemShape6.Tag = "6"
        Me.optSleeveHemShape6.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(856, 388)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "Pleat Width:"
        Me.LabelControl10.Visible = False
        '
        'optSleeveHemShape5
        '
        Me.optSleeveHemShape5.Enabled = False
        Me.optSleeveHemShape5.Location = New System.Drawing.Point(434, 570)
        Me.optSleeveHemShape5.Name = "optSleeveHemShape5"
        Me.optSleeveHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape5.Properties.Caption = "Notched"
        Me.optSleeveHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape5.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape5.Size = New System.Drawing.Size(58, 20)
        Me.optSleeveHemShape5.TabIndex = 11
        Me.optSleeveHemShape5.TabStop = False
        Me.optSleeveHemShape5.Tag = "5"
        Me.optSleeveHemShape5.Visible = False
        '
        'optBClosure4
        '
        Me.optBClosure4.Location = New System.Drawing.Point(22, 105)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure4.Properties.Appearance.Options.UseFont = True
        Me.optBClosure4.Properties.Caption = "Back Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure4.Properties.RadioGroupIndex = 1
        Me.optBClosure4.Size = New System.Drawing.Size(114, 20)
        Me.optBClosure4.TabIndex = 141
        Me.optBClosure4.TabStop = False
        Me.optBClosure4.Tag = "4"
        Me.optBClosure4.Visible = False
        '
        'GroupControl40
        '
        Me.GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl40.Appearance.Options.UseBackColor = True
        Me.GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl40.AppearanceCaption.Options.UseFont = True
        Me.GroupControl40.Controls.Add(Me.XtraScrollableControl39)
        Me.GroupControl40.Location = New System.Drawing.Point(632, 161)
        Me.GroupControl40.Name = "GroupControl40"
        Me.GroupControl40.Size = New System.Drawing.Size(153, 136)
        Me.GroupControl40.TabIndex = 111
        Me.GroupControl40.Text = "Godet Style"
        Me.GroupControl40.Visible = False
        '
        'XtraScrollableControl39
        '
        Me.XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl39.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle3)
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle2)
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle1)
        Me.XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl39.Name = "XtraScrollableControl39"
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(149, 111)
        Me.XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        Me.optGodetStyle3.Enabled = False
        Me.optGodetStyle3.Location = New System.Drawing.Point(10, 71)
        Me.optGodetStyle3.Name = "optGodetStyle3"
        Me.optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle3.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle3.Properties.Caption = "Circle"
        Me.optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle3.Properties.RadioGroupIndex = 1
        Me.optGodetStyle3.Size = New System.Drawing.Size(105, 20)
        Me.optGodetStyle3.TabIndex = 2
        Me.optGodetStyle3.TabStop = False
        Me.optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        Me.optGodetStyle2.Enabled = False
        Me.optGodetStyle2.Location = New System.Drawing.Point(10, 41)
        Me.optGodetStyle2.Name = "optGodetStyle2"
        Me.optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle2.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle2.Properties.Caption = "Semi-Circle"
        Me.optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle2.Properties.RadioGroupIndex = 1
        Me.optGodetStyle2.Size = New System.Drawing.Size(105, 20)
        Me.optGodetStyle2.TabIndex = 1
        Me.optGodetStyle2.TabStop = False
        Me.optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        Me.optGodetStyle1.EditValue = True
        Me.optGodetStyle1.Enabled = False
        Me.optGodetStyle1.Location = New System.Drawing.Point(10, 10)
        Me.optGodetStyle1.Name = "optGodetStyle1"
        Me.optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle1.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle1.Properties.Caption = "Triangle"
        Me.optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGodetStyle1.Properties.RadioGroupIndex = 1
        Me.optGodetStyle1.Size = New System.Drawing.Size(105, 20)
        Me.optGodetStyle1.TabIndex = 0
        Me.optGodetStyle1.Tag = "1"
        '
        'cmbFHemDepth
        '
        Me.cmbFHemDepth.Enabled = False
        Me.cmbFHemDepth.Location = New System.Drawing.Point(500, 597)
        Me.cmbFHemDepth.Name = "cmbFHemDepth"
        Me.cmbFHemDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFHemDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFHemDepth.TabIndex = 32
        Me.cmbFHemDepth.Visible = False
        '
        'optHem6
        '
        Me.optHem6.Location = New System.Drawing.Point(853, 243)
        Me.optHem6.Name = "optHem6"
        Me.optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem6.Properties.Appearance.Options.UseFont = True
        Me.optHem6.Properties.Caption = "Godets"
        Me.optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem6.Properties.RadioGroupIndex = 1
        Me.optHem6.Size = New System.Drawing.Size(131, 20)
        Me.optHem6.TabIndex = 8
        Me.optHem6.TabStop = False
        Me.optHem6.Tag = "6"
        Me.optHem6.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl50)
        Me.GroupControl4.Location = New System.Drawing.Point(250, 494)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(141, 102)
        Me.GroupControl4.TabIndex = 35
        Me.GroupControl4.Text = "Num Gores"
        Me.GroupControl4.Visible = False
        '
        'XtraScrollableControl50
        '
        Me.XtraScrollableControl50.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl50.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl50.Controls.Add(Me.optGores2)
        Me.XtraScrollableControl50.Controls.Add(Me.optGores1)
        Me.XtraScrollableControl50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl50.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl50.Name = "XtraScrollableControl50"
        Me.XtraScrollableControl50.Size = New System.Drawing.Size(137, 77)
        Me.XtraScrollableControl50.TabIndex = 0
        '
        'optGores2
        '
        Me.optGores2.Enabled = False
        Me.optGores2.Location = New System.Drawing.Point(8, 32)
        Me.optGores2.Name = "optGores2"
        Me.optGores2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGores2.Properties.Appearance.Options.UseFont = True
        Me.optGores2.Properties.Caption = "10 Gores"
        Me.optGores2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGores2.Properties.RadioGroupIndex = 1
        Me.optGores2.Size = New System.Drawing.Size(105, 20)
        Me.optGores2.TabIndex = 2
        Me.optGores2.TabStop = False
        Me.optGores2.Tag = "2"
        '
        'optGores1
        '
        Me.optGores1.EditValue = True
        Me.optGores1.Enabled = False
        Me.optGores1.Location = New System.Drawing.Point(8, 4)
        Me.optGores1.Name = "optGores1"
        Me.optGores1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGores1.Properties.Appearance.Options.UseFont = True
        Me.optGores1.Properties.Caption = "6 Gores"
        Me.optGores1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optGores1.Properties.RadioGroupIndex = 1
        Me.optGores1.Size = New System.Drawing.Size(105, 20)
        Me.optGores1.TabIndex = 1
        Me.optGores1.Tag = "1"
        '
        'optHem5
        '
        Me.optHem5.Location = New System.Drawing.Point(853, 213)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Points"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(131, 20)
        Me.optHem5.TabIndex = 7
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        Me.optHem5.Visible = False
        '
        'cmbFlareDepth
        '
        Me.cmbFlareDepth.Enabled = False
        Me.cmbFlareDepth.Location = New System.Drawing.Point(498, 415)
        Me.cmbFlareDepth.Name = "cmbFlareDepth"
        Me.cmbFlareDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFlareDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlareDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFlareDepth.TabIndex = 37
        Me.cmbFlareDepth.Visible = False
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(853, 183)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Scallops"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(131, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        Me.optHem4.Visible = False
        '
        'cmbNumPleats
        '
        Me.cmbNumPleats.Enabled = False
        Me.cmbNumPleats.Location = New System.Drawing.Point(498, 551)
        Me.cmbNumPleats.Name = "cmbNumPleats"
        Me.cmbNumPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNumPleats.Properties.Appearance.Options.UseFont = True
        Me.cmbNumPleats.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNumPleats.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNumPleats.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNumPleats.Size = New System.Drawing.Size(63, 22)
        Me.cmbNumPleats.TabIndex = 97
        Me.cmbNumPleats.Visible = False
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(853, 153)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Graduated"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(131, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        Me.optHem3.Visible = False
        '
        'GroupControl21
        '
        Me.GroupControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl21.Appearance.Options.UseBackColor = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.XtraScrollableControl64)
        Me.GroupControl21.Location = New System.Drawing.Point(632, 307)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(155, 176)
        Me.GroupControl21.TabIndex = 45
        Me.GroupControl21.Text = "Flounce Style"
        Me.GroupControl21.Visible = False
        '
        'XtraScrollableControl64
        '
        Me.XtraScrollableControl64.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl64.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce5)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce4)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce3)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce2)
        Me.XtraScrollableControl64.Controls.Add(Me.optFlounce1)
        Me.XtraScrollableControl64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl64.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl64.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl64.Name = "XtraScrollableControl64"
        Me.XtraScrollableControl64.Size = New System.Drawing.Size(151, 151)
        Me.XtraScrollableControl64.TabIndex = 0
        '
        'optFlounce5
        '
        Me.optFlounce5.Enabled = False
        Me.optFlounce5.Location = New System.Drawing.Point(12, 109)
        Me.optFlounce5.Name = "optFlounce5"
        Me.optFlounce5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce5.Properties.Appearance.Options.UseFont = True
        Me.optFlounce5.Properties.Caption = "Petal"
        Me.optFlounce5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce5.Properties.RadioGroupIndex = 1
        Me.optFlounce5.Size = New System.Drawing.Size(125, 20)
        Me.optFlounce5.TabIndex = 7
        Me.optFlounce5.TabStop = False
        Me.optFlounce5.Tag = "5"
        '
        'optFlounce4
        '
        Me.optFlounce4.Enabled = False
        Me.optFlounce4.Location = New System.Drawing.Point(12, 84)
        Me.optFlounce4.Name = "optFlounce4"
        Me.optFlounce4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce4.Properties.Appearance.Options.UseFont = True
        Me.optFlounce4.Properties.Caption = "Handkerchief"
        Me.optFlounce4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFlounce4.Properties.RadioGroupIndex = 1
        Me.optFlounce4.Size = New System.Drawing.Size(120, 20)
        Me.optFlounce4.TabIndex = 7
        Me.optFlounce4.TabStop = False
        Me.optFlounce4.Tag = "4"
        '
        'optFlounce3
        '
        Me.optFlounce3.Enabled = False
        Me.optFlounce3.Location = New System.Drawing.Point(11, 59)
        Me.optFlounce3.Name = "optFlounce3"
        Me.optFlounce3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce3.Properties.Appearance.Options.UseFont = True
        Me.optFlounce3.Properties.Caption = "Pleated"
    End Sub

End Class
