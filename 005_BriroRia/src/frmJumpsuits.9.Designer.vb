Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 46
        Me.optLPocket0.Tag = "0"
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(103, 323)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(65, 22)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(31, 302)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(16, 436)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(103, 433)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(65, 22)
        Me.cmbPktBag.TabIndex = 32
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(16, 326)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(16, 384)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(16, 410)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(103, 407)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(65, 22)
        Me.cmbPktDepth.TabIndex = 29
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(103, 381)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(65, 22)
        Me.cmbPktOpen.TabIndex = 28
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(31, 364)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'tabPants
        '
        Me.tabPants.AutoScroll = True
        Me.tabPants.Controls.Add(Me.GroupControl41)
        Me.tabPants.Controls.Add(Me.GroupControl10)
        Me.tabPants.Controls.Add(Me.GroupControl39)
        Me.tabPants.Controls.Add(Me.GroupControl12)
        Me.tabPants.Controls.Add(Me.grpLegCut1)
        Me.tabPants.Controls.Add(Me.GroupControl4)
        Me.tabPants.Controls.Add(Me.GroupControl40)
        Me.tabPants.Controls.Add(Me.GroupControl1)
        Me.tabPants.Controls.Add(Me.GroupControl2)
        Me.tabPants.ImageOptions.Image = CType(resources.GetObject("tabPants.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Size = New System.Drawing.Size(814, 706)
        Me.tabPants.Text = "Pants"
        '
        'GroupControl41
        '
        Me.GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl41.Appearance.Options.UseBackColor = True
        Me.GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl41.AppearanceCaption.Options.UseFont = True
        Me.GroupControl41.Controls.Add(Me.optFWaistDarts4)
        Me.GroupControl41.Controls.Add(Me.optBWaistDarts4)
        Me.GroupControl41.Controls.Add(Me.optFWaistDarts3)
        Me.GroupControl41.Controls.Add(Me.cmbShoulderPoint)
        Me.GroupControl41.Controls.Add(Me.optFWaistDarts2)
        Me.GroupControl41.Controls.Add(Me.optBWaistDarts3)
        Me.GroupControl41.Controls.Add(Me.optFWaistDarts1)
        Me.GroupControl41.Controls.Add(Me.chkBKickPleat)
        Me.GroupControl41.Controls.Add(Me.optBWaistDarts2)
        Me.GroupControl41.Controls.Add(Me.optFWaistStyle3)
        Me.GroupControl41.Controls.Add(Me.optBWaistDarts1)
        Me.GroupControl41.Controls.Add(Me.cmbCbExtension)
        Me.GroupControl41.Controls.Add(Me.chkFKickPleat)
        Me.GroupControl41.Controls.Add(Me.optBClosure2)
        Me.GroupControl41.Controls.Add(Me.cmbCfExtension)
        Me.GroupControl41.Controls.Add(Me.chkShoulderPlacket)
        Me.GroupControl41.Controls.Add(Me.optWaistFit2)
        Me.GroupControl41.Controls.Add(Me.chkCbBoxPleat)
        Me.GroupControl41.Controls.Add(Me.optBClosure4)
        Me.GroupControl41.Controls.Add(Me.optFWaistStyle2)
        Me.GroupControl41.Controls.Add(Me.optClosure4)
        Me.GroupControl41.Controls.Add(Me.optHem12)
        Me.GroupControl41.Controls.Add(Me.optClosure6)
        Me.GroupControl41.Controls.Add(Me.optFWaistStyle1)
        Me.GroupControl41.Controls.Add(Me.optLeotardLegCut6)
        Me.GroupControl41.Controls.Add(Me.chkCfBoxPleat)
        Me.GroupControl41.Controls.Add(Me.optClosure17)
        Me.GroupControl41.Controls.Add(Me.optBWaistStyle2)
        Me.GroupControl41.Controls.Add(Me.optYokeSeam3)
        Me.GroupControl41.Controls.Add(Me.optBWaistStyle1)
        Me.GroupControl41.Controls.Add(Me.optBWaistStyle3)
        Me.GroupControl41.Controls.Add(Me.chkSFPleat)
        Me.GroupControl41.Controls.Add(Me.optHemShape6)
        Me.GroupControl41.Controls.Add(Me.optHemShape7)
        Me.GroupControl41.Controls.Add(Me.optHemShape5)
        Me.GroupControl41.Controls.Add(Me.optHemShape4)
        Me.GroupControl41.Controls.Add(Me.optHemShape3)
        Me.GroupControl41.Controls.Add(Me.optHemShape2)
        Me.GroupControl41.Controls.Add(Me.optHemShape1)
        Me.GroupControl41.Controls.Add(Me.optClosure15)
        Me.GroupControl41.Controls.Add(Me.optClosure5)
        Me.GroupControl41.Controls.Add(Me.optBodLength2)
        Me.GroupControl41.Location = New System.Drawing.Point(27, 533)
        Me.GroupControl41.Name = "GroupControl41"
        Me.GroupControl41.Size = New System.Drawing.Size(405, 147)
        Me.GroupControl41.TabIndex = 151
        Me.GroupControl41.Text = "Hemline"
        Me.GroupControl41.Visible = False
        '
        'optFWaistDarts4
        '
        Me.optFWaistDarts4.Enabled = False
        Me.optFWaistDarts4.Location = New System.Drawing.Point(233, 245)
        Me.optFWaistDarts4.Name = "optFWaistDarts4"
        Me.optFWaistDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts4.Properties.Caption = "4 Darts"
        Me.optFWaistDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts4.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts4.Size = New System.Drawing.Size(67, 20)
        Me.optFWaistDarts4.TabIndex = 168
        Me.optFWaistDarts4.TabStop = False
        Me.optFWaistDarts4.Tag = "4"
        Me.optFWaistDarts4.Visible = False
        '
        'optBWaistDarts4
        '
        Me.optBWaistDarts4.Enabled = False
        Me.optBWaistDarts4.Location = New System.Drawing.Point(383, 189)
        Me.optBWaistDarts4.Name = "optBWaistDarts4"
        Me.optBWaistDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBWaistDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts4.Properties.Caption = "4 Darts"
        Me.optBWaistDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts4.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts4.Size = New System.Drawing.Size(67, 19)
        Me.optBWaistDarts4.TabIndex = 170
        Me.optBWaistDarts4.TabStop = False
        Me.optBWaistDarts4.Tag = "4"
        Me.optBWaistDarts4.Visible = False
        '
        'optFWaistDarts3
        '
        Me.optFWaistDarts3.Enabled = False
        Me.optFWaistDarts3.Location = New System.Drawing.Point(232, 217)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts3.Properties.Caption = "3 Darts"
        Me.optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts3.Size = New System.Drawing.Size(67, 19)
        Me.optFWaistDarts3.TabIndex = 171
        Me.optFWaistDarts3.TabStop = False
        Me.optFWaistDarts3.Tag = "3"
        Me.optFWaistDarts3.Visible = False
        '
        'cmbShoulderPoint
        '
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(19, 21)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(63, 20)
        Me.cmbShoulderPoint.TabIndex = 193
        Me.cmbShoulderPoint.Visible = False
        '
        'optFWaistDarts2
        '
        Me.optFWaistDarts2.Enabled = False
        Me.optFWaistDarts2.Location = New System.Drawing.Point(232, 189)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts2.Properties.Caption = "2 Darts"
        Me.optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts2.Size = New System.Drawing.Size(67, 19)
        Me.optFWaistDarts2.TabIndex = 163
        Me.optFWaistDarts2.TabStop = False
        Me.optFWaistDarts2.Tag = "2"
        Me.optFWaistDarts2.Visible = False
        '
        'optBWaistDarts3
        '
        Me.optBWaistDarts3.Enabled = False
        Me.optBWaistDarts3.Location = New System.Drawing.Point(320, 237)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts3.Properties.Caption = "3 Darts"
        Me.optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts3.Size = New System.Drawing.Size(67, 20)
        Me.optBWaistDarts3.TabIndex = 172
        Me.optBWaistDarts3.TabStop = False
        Me.optBWaistDarts3.Tag = "3"
        Me.optBWaistDarts3.Visible = False
        '
        'optFWaistDarts1
        '
        Me.optFWaistDarts1.EditValue = True
        Me.optFWaistDarts1.Enabled = False
        Me.optFWaistDarts1.Location = New System.Drawing.Point(232, 160)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts1.Properties.Caption = "1 Dart"
        Me.optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts1.Size = New System.Drawing.Size(67, 19)
        Me.optFWaistDarts1.TabIndex = 156
        Me.optFWaistDarts1.Tag = "1"
        Me.optFWaistDarts1.Visible = False
        '
        'chkBKickPleat
        '
        Me.chkBKickPleat.Enabled = False
        Me.chkBKickPleat.Location = New System.Drawing.Point(94, 140)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.chkBKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkBKickPleat.Properties.Caption = "Back Kick Pleat"
        Me.chkBKickPleat.Size = New System.Drawing.Size(110, 19)
        Me.chkBKickPleat.TabIndex = 174
        Me.chkBKickPleat.Visible = False
        '
        'optBWaistDarts2
        '
        Me.optBWaistDarts2.Enabled = False
        Me.optBWaistDarts2.Location = New System.Drawing.Point(320, 206)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts2.Properties.Caption = "2 Darts"
        Me.optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts2.Size = New System.Drawing.Size(67, 19)
        Me.optBWaistDarts2.TabIndex = 158
        Me.optBWaistDarts2.TabStop = False
        Me.optBWaistDarts2.Tag = "2"
        Me.optBWaistDarts2.Visible = False
        '
        'optFWaistStyle3
        '
        Me.optFWaistStyle3.Enabled = False
        Me.optFWaistStyle3.Location = New System.Drawing.Point(93, 84)
        Me.optFWaistStyle3.Name = "optFWaistStyle3"
        Me.optFWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistStyle3.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle3.Properties.Caption = "Pointed Down"
        Me.optFWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle3.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle3.Size = New System.Drawing.Size(111, 19)
        Me.optFWaistStyle3.TabIndex = 160
        Me.optFWaistStyle3.TabStop = False
        Me.optFWaistStyle3.Tag = "3"
        Me.optFWaistStyle3.Visible = False
        '
        'optBWaistDarts1
        '
        Me.optBWaistDarts1.EditValue = True
        Me.optBWaistDarts1.Enabled = False
        Me.optBWaistDarts1.Location = New System.Drawing.Point(320, 175)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts1.Properties.Caption = "1 Dart"
        Me.optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts1.Size = New System.Drawing.Size(67, 19)
        Me.optBWaistDarts1.TabIndex = 157
        Me.optBWaistDarts1.Tag = "1"
        Me.optBWaistDarts1.Visible = False
        '
        'cmbCbExtension
        '
        Me.cmbCbExtension.Location = New System.Drawing.Point(320, 26)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        Me.cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmbCbExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbCbExtension.Size = New System.Drawing.Size(63, 20)
        Me.cmbCbExtension.TabIndex = 191
        Me.cmbCbExtension.Visible = False
        '
        'chkFKickPleat
        '
        Me.chkFKickPleat.Enabled = False
        Me.chkFKickPleat.Location = New System.Drawing.Point(94, 119)
        Me.chkFKickPleat.Name = "chkFKickPleat"
        Me.chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.chkFKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        Me.chkFKickPleat.Size = New System.Drawing.Size(110, 19)
        Me.chkFKickPleat.TabIndex = 173
        Me.chkFKickPleat.Visible = False
        '
        'optBClosure2
        '
        Me.optBClosure2.Location = New System.Drawing.Point(362, 48)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(103, 19)
        Me.optBClosure2.TabIndex = 181
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        Me.optBClosure2.Visible = False
        '
        'cmbCfExtension
        '
        Me.cmbCfExtension.Location = New System.Drawing.Point(246, 30)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.cmbCfExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbCfExtension.Size = New System.Drawing.Size(63, 20)
        Me.cmbCfExtension.TabIndex = 192
        Me.cmbCfExtension.Visible = False
        '
        'chkShoulderPlacket
        '
        Me.chkShoulderPlacket.Location = New System.Drawing.Point(365, 155)
        Me.chkShoulderPlacket.Name = "chkShoulderPlacket"
        Me.chkShoulderPlacket.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        Me.chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        Me.chkShoulderPlacket.Size = New System.Drawing.Size(124, 19)
        Me.chkShoulderPlacket.TabIndex = 185
        Me.chkShoulderPlacket.Visible = False
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Location = New System.Drawing.Point(282, 160)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(105, 19)
        Me.optWaistFit2.TabIndex = 182
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        Me.optWaistFit2.Visible = False
        '
        'chkCbBoxPleat
        '
        Me.chkCbBoxPleat.Location = New System.Drawing.Point(13, 273)
        Me.chkCbBoxPleat.Name = "chkCbBoxPleat"
        Me.chkCbBoxPleat.Properties.Caption = "Cb Box Pleat"
        Me.chkCbBoxPleat.Size = New System.Drawing.Size(90, 19)
        Me.chkCbBoxPleat.TabIndex = 161
        Me.chkCbBoxPleat.Visible = False
        '
        'optBClosure4
        '
        Me.optBClosure4.Location = New System.Drawing.Point(365, 123)
        Me.optBClosure4.Name = "optBClosure4"
        Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBClosure4.Properties.Appearance.Options.UseFont = True
        Me.optBClosure4.Properties.Caption = "Back Overlap"
        Me.optBClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBClosure4.Properties.RadioGroupIndex = 1
        Me.optBClosure4.Size = New System.Drawing.Size(103, 19)
        Me.optBClosure4.TabIndex = 180
        Me.optBClosure4.TabStop = False
        Me.optBClosure4.Tag = "4"
        Me.optBClosure4.Visible = False
        '
        'optFWaistStyle2
        '
        Me.optFWaistStyle2.Enabled = False
        Me.optFWaistStyle2.Location = New System.Drawing.Point(93, 63)
        Me.optFWaistStyle2.Name = "optFWaistStyle2"
        Me.optFWaistStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistStyle2.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle2.Properties.Caption = "Pointed Up"
        Me.optFWaistStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle2.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle2.Size = New System.Drawing.Size(111, 19)
        Me.optFWaistStyle2.TabIndex = 166
        Me.optFWaistStyle2.TabStop = False
        Me.optFWaistStyle2.Tag = "2"
        Me.optFWaistStyle2.Visible = False
        '
        'optClosure4
        '
        Me.optClosure4.Location = New System.Drawing.Point(362, 73)
        Me.optClosure4.Name = "optClosure4"
        Me.optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optClosure4.Properties.Appearance.Options.UseFont = True
        Me.optClosure4.Properties.Caption = "Back Zipper"
        Me.optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure4.Properties.RadioGroupIndex = 1
        Me.optClosure4.Size = New System.Drawing.Size(105, 19)
        Me.optClosure4.TabIndex = 184
        Me.optClosure4.TabStop = False
        Me.optClosure4.Tag = "4"
        Me.optClosure4.Visible = False
        '
        'optHem12
        '
        Me.optHem12.Location = New System.Drawing.Point(210, 120)
        Me.optHem12.Name = "optHem12"
        Me.optHem12.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHem12.Properties.Appearance.Options.UseFont = True
        Me.optHem12.Properties.Caption = "Footies"
        Me.optHem12.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem12.Properties.RadioGroupIndex = 1
        Me.optHem12.Size = New System.Drawing.Size(105, 19)
        Me.optHem12.TabIndex = 190
        Me.optHem12.TabStop = False
        Me.optHem12.Tag = "12"
        Me.optHem12.Visible = False
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(363, 98)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optClosure6.Properties.Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(105, 19)
        Me.optClosure6.TabIndex = 183
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        Me.optClosure6.Visible = False
        '
        'optFWaistStyle1
        '
        Me.optFWaistStyle1.EditValue = True
        Me.optFWaistStyle1.Enabled = False
        Me.optFWaistStyle1.Location = New System.Drawing.Point(93, 42)
        Me.optFWaistStyle1.Name = "optFWaistStyle1"
        Me.optFWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optFWaistStyle1.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle1.Properties.Caption = "Straight"
        Me.optFWaistStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle1.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle1.Size = New System.Drawing.Size(79, 19)
        Me.optFWaistStyle1.TabIndex = 152
        Me.optFWaistStyle1.Tag = "1"
        Me.optFWaistStyle1.Visible = False
        '
        'optLeotardLegCut6
        '
        Me.optLeotardLegCut6.Enabled = False
        Me.optLeotardLegCut6.Location = New System.Drawing.Point(180, 90)
        Me.optLeotardLegCut6.Name = "optLeotardLegCut6"
        Me.optLeotardLegCut6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optLeotardLegCut6.Properties.Appearance.Options.UseFont = True
        Me.optLeotardLegCut6.Properties.Caption = "Flounced"
        Me.optLeotardLegCut6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLeotardLegCut6.Properties.RadioGroupIndex = 1
        Me.optLeotardLegCut6.Size = New System.Drawing.Size(105, 19)
        Me.optLeotardLegCut6.TabIndex = 188
        Me.optLeotardLegCut6.TabStop = False
        Me.optLeotardLegCut6.Tag = "6"
        Me.optLeotardLegCut6.Visible = False
        '
        'chkCfBoxPleat
        '
        Me.chkCfBoxPleat.Location = New System.Drawing.Point(13, 247)
        Me.chkCfBoxPleat.Name = "chkCfBoxPleat"
        Me.chkCfBoxPleat.Properties.Caption = "Cf Box Pleat"
        Me.chkCfBoxPleat.Size = New System.Drawing.Size(90, 19)
        Me.chkCfBoxPleat.TabIndex = 154
        Me.chkCfBoxPleat.Visible = False
        '
        'optClosure17
        '
        Me.optClosure17.Location = New System.Drawing.Point(182, 64)
        Me.optClosure17.Name = "optClosure17"
        Me.optClosure17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optClosure17.Properties.Appearance.Options.UseFont = True
        Me.optClosure17.Properties.Caption = "Front Opening"
        Me.optClosure17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure17.Properties.RadioGroupIndex = 1
        Me.optClosure17.Size = New System.Drawing.Size(115, 19)
        Me.optClosure17.TabIndex = 189
        Me.optClosure17.TabStop = False
        Me.optClosure17.Tag = "17"
        Me.optClosure17.Visible = False
        '
        'optBWaistStyle2
        '
        Me.optBWaistStyle2.Enabled = False
        Me.optBWaistStyle2.Location = New System.Drawing.Point(19, 228)
        Me.optBWaistStyle2.Name = "optBWaistStyle2"
        Me.optBWaistStyle2.Properties.Caption = "Pointed Up"
        Me.optBWaistStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle2.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle2.Size = New System.Drawing.Size(111, 19)
        Me.optBWaistStyle2.TabIndex = 159
        Me.optBWaistStyle2.TabStop = False
        Me.optBWaistStyle2.Tag = "2"
        Me.optBWaistStyle2.Visible = False
        '
        'optYokeSeam3
        '
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(167, 37)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Chest"
        Me.optYokeSeam3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(95, 19)
        Me.optYokeSeam3.TabIndex = 187
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        Me.optYokeSeam3.Visible = False
        '
        'optBWaistStyle1
        '
        Me.optBWaistStyle1.EditValue = True
        Me.optBWaistStyle1.Enabled = False
        Me.optBWaistStyle1.Location = New System.Drawing.Point(19, 207)
        Me.optBWaistStyle1.Name = "optBWaistStyle1"
        Me.optBWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBWaistStyle1.Properties.Appearance.Options.UseFont = True
        Me.optBWaistStyle1.Properties.Caption = "Straight"
        Me.optBWaistStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle1.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle1.Size = New System.Drawing.Size(79, 19)
        Me.optBWaistStyle1.TabIndex = 155
        Me.optBWaistStyle1.Tag = "1"
        Me.optBWaistStyle1.Visible = False
        '
        'optBWaistStyle3
        '
        Me.optBWaistStyle3.Enabled = False
        Me.optBWaistStyle3.Location = New System.Drawing.Point(19, 182)
        Me.optBWaistStyle3.Name = "optBWaistStyle3"
        Me.optBWaistStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optBWaistStyle3.Properties.Appearance.Options.UseFont = True
        Me.optBWaistStyle3.Properties.Caption = "Pointed Down"
        Me.optBWaistStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle3.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle3.Size = New System.Drawing.Size(111, 19)
        Me.optBWaistStyle3.TabIndex = 162
        Me.optBWaistStyle3.TabStop = False
        Me.optBWaistStyle3.Tag = "3"
        Me.optBWaistStyle3.Visible = False
        '
        'chkSFPleat
        '
        Me.chkSFPleat.Location = New System.Drawing.Point(118, 263)
        Me.chkSFPleat.Name = "chkSFPleat"
        Me.chkSFPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSFPleat.Properties.Appearance.Options.UseFont = True
        Me.chkSFPleat.Properties.Caption = "Sideseam Pleat"
        Me.chkSFPleat.Size = New System.Drawing.Size(140, 20)
        Me.chkSFPleat.TabIndex = 186
        Me.chkSFPleat.Visible = False
        '
        'optHemShape6
        '
        Me.optHemShape6.Location = New System.Drawing.Point(21, 157)
        Me.optHemShape6.Name = "optHemShape6"
        Me.optHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape6.Properties.Appearance.Options.UseFont = True
        Me.optHemShape6.Properties.Caption = "Rounded"
        Me.optHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape6.Properties.RadioGroupIndex = 1
        Me.optHemShape6.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape6.TabIndex = 179
        Me.optHemShape6.TabStop = False
        Me.optHemShape6.Tag = "6"
        Me.optHemShape6.Visible = False
        '
        'optHemShape7
        '
        Me.optHemShape7.Location = New System.Drawing.Point(21, 138)
        Me.optHemShape7.Name = "optHemShape7"
        Me.optHemShape7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape7.Properties.Appearance.Options.UseFont = True
        Me.optHemShape7.Properties.Caption = "V-Back"
        Me.optHemShape7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape7.Properties.RadioGroupIndex = 1
        Me.optHemShape7.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape7.TabIndex = 178
        Me.optHemShape7.TabStop = False
        Me.optHemShape7.Tag = "7"
        Me.optHemShape7.Visible = False
        '
        'optHemShape5
        '
        Me.optHemShape5.Location = New System.Drawing.Point(21, 119)
        Me.optHemShape5.Name = "optHemShape5"
        Me.optHemShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape5.Properties.Appearance.Options.UseFont = True
        Me.optHemShape5.Properties.Caption = "V-Side"
        Me.optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape5.Properties.RadioGroupIndex = 1
        Me.optHemShape5.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape5.TabIndex = 176
        Me.optHemShape5.TabStop = False
        Me.optHemShape5.Tag = "5"
        Me.optHemShape5.Visible = False
        '
        'optHemShape4
        '
        Me.optHemShape4.Location = New System.Drawing.Point(21, 100)
        Me.optHemShape4.Name = "optHemShape4"
        Me.optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optHemShape4.Properties.Caption = "V-Center"
        Me.optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape4.Properties.RadioGroupIndex = 1
        Me.optHemShape4.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape4.TabIndex = 175
        Me.optHemShape4.TabStop = False
        Me.optHemShape4.Tag = "4"
        Me.optHemShape4.Visible = False
        '
        'optHemShape3
        '
        Me.optHemShape3.Location = New System.Drawing.Point(21, 81)
        Me.optHemShape3.Name = "optHemShape3"
        Me.optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape3.Properties.Appearance.Options.UseFont = True
        Me.optHemShape3.Properties.Caption = "V-Front"
        Me.optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape3.Properties.RadioGroupIndex = 1
        Me.optHemShape3.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape3.TabIndex = 167
        Me.optHemShape3.TabStop = False
        Me.optHemShape3.Tag = "3"
        Me.optHemShape3.Visible = False
        '
        'optHemShape2
        '
        Me.optHemShape2.Location = New System.Drawing.Point(21, 62)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.optHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Curved"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(105, 19)
        Me.optHemShape2.TabIndex = 164
    End Sub

End Class
