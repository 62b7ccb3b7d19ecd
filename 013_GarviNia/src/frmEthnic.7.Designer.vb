Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        CType(Me.cmbShoulderHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(68, 22)
        Me.cmbShoulderHeight.TabIndex = 32
        '
        'cmbButton
        '
        Me.cmbButton.Location = New System.Drawing.Point(160, 226)
        Me.cmbButton.Name = "cmbButton"
        Me.cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbButton.Properties.Appearance.Options.UseFont = True
        Me.cmbButton.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbButton.Properties.DropDownRows = 15
        Me.cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbButton.Size = New System.Drawing.Size(68, 22)
        Me.cmbButton.TabIndex = 31
        '
        'LabelControl100
        '
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(10, 9)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl100.TabIndex = 41
        Me.LabelControl100.Text = "Dress Length:"
        '
        'cmbArmhole
        '
        Me.cmbArmhole.Location = New System.Drawing.Point(160, 34)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
        Me.cmbArmhole.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.DropDownRows = 15
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(68, 22)
        Me.cmbArmhole.TabIndex = 31
        '
        'LabelControl61
        '
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl61.Appearance.Options.UseFont = True
        Me.LabelControl61.Location = New System.Drawing.Point(9, 229)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl61.TabIndex = 25
        Me.LabelControl61.Text = "Button Size:"
        '
        'LabelControl80
        '
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(9, 149)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        '
        'LabelControl82
        '
        Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl82.Appearance.Options.UseFont = True
        Me.LabelControl82.Location = New System.Drawing.Point(10, 37)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl82.TabIndex = 25
        Me.LabelControl82.Text = "Armhole Depth:"
        '
        'LabelControl81
        '
        Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl81.Appearance.Options.UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(9, 121)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl81.TabIndex = 26
        Me.LabelControl81.Text = "Shoulder Height:"
        '
        'tabExtras
        '
        Me.tabExtras.Controls.Add(Me.cmbSsDrop)
        Me.tabExtras.Controls.Add(Me.cmbLowWaist)
        Me.tabExtras.Controls.Add(Me.cmbSkirtGathers)
        Me.tabExtras.Controls.Add(Me.grpCollarStyle)
        Me.tabExtras.Controls.Add(Me.cmbCollarBandHeight)
        Me.tabExtras.Controls.Add(Me.optClosure17)
        Me.tabExtras.Controls.Add(Me.cmbCollarBandWidth)
        Me.tabExtras.Controls.Add(Me.optBClosure16)
        Me.tabExtras.Controls.Add(Me.chkCollarBand)
        Me.tabExtras.Controls.Add(Me.optWaist15)
        Me.tabExtras.Controls.Add(Me.optWaist9)
        Me.tabExtras.Controls.Add(Me.optClosure2)
        Me.tabExtras.Controls.Add(Me.cmbFYokeDepth)
        Me.tabExtras.Controls.Add(Me.cmbPleatWidth)
        Me.tabExtras.Controls.Add(Me.optHem8)
        Me.tabExtras.Controls.Add(Me.optHem9)
        Me.tabExtras.Controls.Add(Me.optHem7)
        Me.tabExtras.Controls.Add(Me.optBWaistStyle3)
        Me.tabExtras.Controls.Add(Me.optFWaistStyle3)
        Me.tabExtras.Controls.Add(Me.optSheathLength1)
        Me.tabExtras.Controls.Add(Me.cmbGodetWidth)
        Me.tabExtras.Controls.Add(Me.cmbGodetHeight)
        Me.tabExtras.Controls.Add(Me.optSleeveHemShape7)
        Me.tabExtras.Controls.Add(Me.cmbKickPleat)
        Me.tabExtras.Controls.Add(Me.grpSlvGodet)
        Me.tabExtras.Controls.Add(Me.optSleeveHemShape8)
        Me.tabExtras.Controls.Add(Me.cmbSleevePleatWidth)
        Me.tabExtras.Controls.Add(Me.optSleeveHemShape6)
        Me.tabExtras.Controls.Add(Me.optSleeveHemShape5)
        Me.tabExtras.Controls.Add(Me.optBClosure4)
        Me.tabExtras.Controls.Add(Me.GroupControl40)
        Me.tabExtras.Controls.Add(Me.cmbFHemDepth)
        Me.tabExtras.Controls.Add(Me.optHem6)
        Me.tabExtras.Controls.Add(Me.GroupControl4)
        Me.tabExtras.Controls.Add(Me.optHem5)
        Me.tabExtras.Controls.Add(Me.optHem4)
        Me.tabExtras.Controls.Add(Me.cmbNumPleats)
        Me.tabExtras.Controls.Add(Me.optHem3)
        Me.tabExtras.Controls.Add(Me.GroupControl21)
        Me.tabExtras.Controls.Add(Me.cmbCbExtension)
        Me.tabExtras.Controls.Add(Me.cmbCfExtension)
        Me.tabExtras.Controls.Add(Me.GroupControl9)
        Me.tabExtras.Controls.Add(Me.GroupControl47)
        Me.tabExtras.Controls.Add(Me.cmbBodiceGathers)
        Me.tabExtras.Controls.Add(Me.optYokeStyle1)
        Me.tabExtras.Controls.Add(Me.grpCollarShawlNotch)
        Me.tabExtras.Controls.Add(Me.cmbBlousing)
        Me.tabExtras.Controls.Add(Me.GroupControl7)
        Me.tabExtras.Controls.Add(Me.grpCollarRoll)
        Me.tabExtras.Controls.Add(Me.optBodLength3)
        Me.tabExtras.Controls.Add(Me.grpCollarNotch)
        Me.tabExtras.Controls.Add(Me.GroupControl18)
        Me.tabExtras.Controls.Add(Me.optClosure8)
        Me.tabExtras.Controls.Add(Me.optBodLength1)
        Me.tabExtras.Controls.Add(Me.optBodLength2)
        Me.tabExtras.Controls.Add(Me.optFDarts15)
        Me.tabExtras.Controls.Add(Me.optClosure7)
        Me.tabExtras.Controls.Add(Me.optBClosure2)
        Me.tabExtras.Controls.Add(Me.optHemSweep3)
        Me.tabExtras.Controls.Add(Me.cmbSideDartPos)
        Me.tabExtras.Controls.Add(Me.optFDarts17)
        Me.tabExtras.Controls.Add(Me.optYokeSeam5)
        Me.tabExtras.Controls.Add(Me.LabelControl38)
        Me.tabExtras.Controls.Add(Me.picBack)
        Me.tabExtras.Controls.Add(Me.optFDarts14)
        Me.tabExtras.Controls.Add(Me.optYokeSeam3)
        Me.tabExtras.Controls.Add(Me.picFront)
        Me.tabExtras.Controls.Add(Me.picStylePicFront)
        Me.tabExtras.Controls.Add(Me.picStylePicBack)
        Me.tabExtras.Controls.Add(Me.cmbFDartPosition)
        Me.tabExtras.Controls.Add(Me.optClosure4)
        Me.tabExtras.Controls.Add(Me.optClosure6)
        Me.tabExtras.Controls.Add(Me.LabelControl110)
        Me.tabExtras.Controls.Add(Me.cmbBDartPosition)
        Me.tabExtras.Controls.Add(Me.optFDarts10)
        Me.tabExtras.Controls.Add(Me.optWaistFit3)
        Me.tabExtras.Controls.Add(Me.LabelControl109)
        Me.tabExtras.Name = "tabExtras"
        Me.tabExtras.PageVisible = False
        Me.tabExtras.Size = New System.Drawing.Size(1078, 706)
        Me.tabExtras.Text = "Extras"
        '
        'cmbSsDrop
        '
        Me.cmbSsDrop.Location = New System.Drawing.Point(524, 593)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSsDrop.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(70, 22)
        Me.cmbSsDrop.TabIndex = 390
        Me.cmbSsDrop.Visible = False
        '
        'cmbLowWaist
        '
        Me.cmbLowWaist.Location = New System.Drawing.Point(524, 565)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLowWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(70, 22)
        Me.cmbLowWaist.TabIndex = 389
        Me.cmbLowWaist.Visible = False
        '
        'cmbSkirtGathers
        '
        Me.cmbSkirtGathers.Enabled = False
        Me.cmbSkirtGathers.Location = New System.Drawing.Point(526, 621)
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSkirtGathers.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtGathers.Size = New System.Drawing.Size(68, 22)
        Me.cmbSkirtGathers.TabIndex = 391
        Me.cmbSkirtGathers.Visible = False
        '
        'grpCollarStyle
        '
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(803, 388)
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
        Me.cmbCollarBandHeight.Location = New System.Drawing.Point(489, 528)
        Me.cmbCollarBandHeight.Name = "cmbCollarBandHeight"
        Me.cmbCollarBandHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbCollarBandHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandHeight.TabIndex = 61
        Me.cmbCollarBandHeight.Visible = False
        '
        'optClosure17
        '
        Me.optClosure17.Location = New System.Drawing.Point(352, 474)
        Me.optClosure17.Name = "optClosure17"
        Me.optClosure17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure17.Properties.Appearance.Options.UseFont = True
        Me.optClosure17.Properties.Caption = "Front Lacing"
        Me.optClosure17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure17.Properties.RadioGroupIndex = 1
        Me.optClosure17.Size = New System.Drawing.Size(128, 20)
        Me.optClosure17.TabIndex = 386
        Me.optClosure17.TabStop = False
        Me.optClosure17.Tag = "17"
        Me.optClosure17.Visible = False
        '
        'cmbCollarBandWidth
        '
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(489, 495)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbCollarBandWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCollarBandWidth.TabIndex = 60
        Me.cmbCollarBandWidth.Visible = False
        '
        'optBClosure16
        '
        Me.optBClosure16.Location = New System.Drawing.Point(349, 447)
        Me.optBClosure16.Name = "optBClosure16"
        Me.optBClosure16.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure16.Properties.Appearance.Options.UseFont = True
        Me.optBClosure16.Properties.Caption = "Back Lacing"
        Me.optBClosure16.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure16.Properties.RadioGroupIndex = 1
        Me.optBClosure16.Size = New System.Drawing.Size(131, 20)
        Me.optBClosure16.TabIndex = 388
        Me.optBClosure16.TabStop = False
        Me.optBClosure16.Tag = "16"
        Me.optBClosure16.Visible = False
        '
        'chkCollarBand
        '
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(510, 442)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollarBand.Properties.Appearance.Options.UseFont = True
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(108, 20)
        Me.chkCollarBand.TabIndex = 59
        Me.chkCollarBand.Visible = False
        '
        'optWaist15
        '
        Me.optWaist15.Location = New System.Drawing.Point(340, 339)
        Me.optWaist15.Name = "optWaist15"
        Me.optWaist15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optWaist15.Properties.Appearance.Options.UseFont = True
        Me.optWaist15.Properties.Caption = "Placket/Tie"
        Me.optWaist15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist15.Properties.RadioGroupIndex = 1
        Me.optWaist15.Size = New System.Drawing.Size(103, 20)
        Me.optWaist15.TabIndex = 384
        Me.optWaist15.TabStop = False
        Me.optWaist15.Tag = "15"
        Me.optWaist15.Visible = False
        '
        'optWaist9
        '
        Me.optWaist9.Location = New System.Drawing.Point(341, 302)
        Me.optWaist9.Name = "optWaist9"
        Me.optWaist9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist9.Properties.Appearance.Options.UseFont = True
        Me.optWaist9.Properties.Caption = "Yoked"
        Me.optWaist9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist9.Properties.RadioGroupIndex = 1
        Me.optWaist9.Size = New System.Drawing.Size(102, 20)
        Me.optWaist9.TabIndex = 385
        Me.optWaist9.TabStop = False
        Me.optWaist9.Tag = "9"
        Me.optWaist9.Visible = False
        '
        'optClosure2
        '
        Me.optClosure2.Location = New System.Drawing.Point(812, 254)
        Me.optClosure2.Name = "optClosure2"
        Me.optClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure2.Properties.Appearance.Options.UseFont = True
        Me.optClosure2.Properties.Caption = "Double Breasted"
        Me.optClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure2.Properties.RadioGroupIndex = 1
        Me.optClosure2.Size = New System.Drawing.Size(139, 20)
        Me.optClosure2.TabIndex = 383
        Me.optClosure2.TabStop = False
        Me.optClosure2.Tag = "2"
        Me.optClosure2.Visible = False
        '
        'cmbFYokeDepth
        '
        Me.cmbFYokeDepth.Enabled = False
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(273, 600)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbFYokeDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(68, 22)
        Me.cmbFYokeDepth.TabIndex = 379
        Me.cmbFYokeDepth.Visible = False
        '
        'cmbPleatWidth
        '
        Me.cmbPleatWidth.Enabled = False
        Me.cmbPleatWidth.Location = New System.Drawing.Point(271, 565)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPleatWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPleatWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbPleatWidth.TabIndex = 382
        Me.cmbPleatWidth.Visible = False
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(372, 607)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Ribbing"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(122, 20)
        Me.optHem8.TabIndex = 378
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(370, 580)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Pleats"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(124, 20)
        Me.optHem9.TabIndex = 377
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(372, 632)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Handkerchief"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(124, 20)
        Me.optHem7.TabIndex = 376
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'optBWaistStyle3
        '
        Me.optBWaistStyle3.Enabled = False
        Me.optBWaistStyle3.Location = New System.Drawing.Point(28, 409)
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
        'optFWaistStyle3
        '
        Me.optFWaistStyle3.Enabled = False
        Me.optFWaistStyle3.Location = New System.Drawing.Point(28, 379)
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
        Me.optSheathLength1.Location = New System.Drawing.Point(370, 660)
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
        Me.cmbGodetWidth.Location = New System.Drawing.Point(341, 408)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbGodetWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetWidth.TabIndex = 145
        Me.cmbGodetWidth.Visible = False
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(341, 377)
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        Me.cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbGodetHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetHeight.TabIndex = 144
        Me.cmbGodetHeight.Visible = False
        '
        'optSleeveHemShape7
        '
        Me.optSleeveHemShape7.Enabled = False
        Me.optSleeveHemShape7.Location = New System.Drawing.Point(812, 355)
        Me.optSleeveHemShape7.Name = "optSleeveHemShape7"
        Me.optSleeveHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape7.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape7.Properties.Caption = "Godet"
        Me.optSleeveHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape7.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape7.Size = New System.Drawing.Size(125, 20)
        Me.optSleeveHemShape7.TabIndex = 15
        Me.optSleeveHemShape7.TabStop = False
        Me.optSleeveHemShape7.Tag = "7"
        Me.optSleeveHemShape7.Visible = False
        '
        'cmbKickPleat
        '
        Me.cmbKickPleat.Enabled = False
        Me.cmbKickPleat.Location = New System.Drawing.Point(261, 370)
        Me.cmbKickPleat.Name = "cmbKickPleat"
        Me.cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKickPleat.Properties.Appearance.Options.UseFont = True
        Me.cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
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
        Me.optSleeveHemShape8.Location = New System.Drawing.Point(812, 330)
        Me.optSleeveHemShape8.Name = "optSleeveHemShape8"
        Me.optSleeveHemShape8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape8.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape8.Properties.Caption = "Wing Tip"
        Me.optSleeveHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape8.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape8.Size = New System.Drawing.Size(125, 20)
        Me.optSleeveHemShape8.TabIndex = 14
        Me.optSleeveHemShape8.TabStop = False
        Me.optSleeveHemShape8.Tag = "8"
        Me.optSleeveHemShape8.Visible = False
        '
        'cmbSleevePleatWidth
        '
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(429, 402)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleevePleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSleevePleatWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(78, 22)
        Me.cmbSleevePleatWidth.TabIndex = 35
        Me.cmbSleevePleatWidth.Visible = False
        '
        'optSleeveHemShape6
        '
        Me.optSleeveHemShape6.Enabled = False
        Me.optSleeveHemShape6.Location = New System.Drawing.Point(812, 305)
        Me.optSleeveHemShape6.Name = "optSleeveHemShape6"
        Me.optSleeveHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSleeveHemShape6.Properties.Appearance.Options.UseFont = True
        Me.optSleeveHemShape6.Properties.Caption = "Pointed"
        Me.optSleeveHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSleeveHemShape6.Properties.RadioGroupIndex = 1
        Me.optSleeveHemShape6.Size = New System.Drawing.Size(125, 20)
    End Sub

End Class
