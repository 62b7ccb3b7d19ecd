Partial Class frmESkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESkirts))
        optHem7.Tag = "7"
        optHem6.Location = New System.Drawing.Point(12, 159)
        optHem6.Name = "optHem6"
        optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem6.Properties.Appearance.Options.UseFont = True
        optHem6.Properties.Caption = "Godets"
        optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem6.Properties.RadioGroupIndex = 1
        optHem6.Size = New System.Drawing.Size(119, 20)
        optHem6.TabIndex = 8
        optHem6.TabStop = False
        optHem6.Tag = "6"
        optHem5.Location = New System.Drawing.Point(12, 133)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Points"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(119, 20)
        optHem5.TabIndex = 7
        optHem5.TabStop = False
        optHem5.Tag = "5"
        optHem4.Location = New System.Drawing.Point(12, 108)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Scallops"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(119, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        optHem3.Location = New System.Drawing.Point(12, 83)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Graduated"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(119, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        optHem2.Location = New System.Drawing.Point(12, 58)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Flounce"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(119, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        optHem1.Location = New System.Drawing.Point(12, 33)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Ruffle"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(119, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(Me.XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(212, 258)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(158, 140)
        GroupControl40.TabIndex = 13
        GroupControl40.Text = "Godet Style"
        XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(Me.optGodetStyle3)
        XtraScrollableControl39.Controls.Add(Me.optGodetStyle2)
        XtraScrollableControl39.Controls.Add(Me.optGodetStyle1)
        XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(154, 115)
        XtraScrollableControl39.TabIndex = 0
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(12, 69)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(119, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(12, 40)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(119, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(12, 11)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(119, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(GroupControl13)
        tabSettings.Controls.Add(Me.picBack)
        tabSettings.Controls.Add(Me.picFront)
        tabSettings.Controls.Add(Me.picStylePicFront)
        tabSettings.Controls.Add(Me.picStylePicBack)
        tabSettings.Controls.Add(GroupControl36)
        tabSettings.Controls.Add(GroupControl7)
        tabSettings.Controls.Add(GroupControl2)
        tabSettings.Controls.Add(Me.GroupControl44)
        tabSettings.Controls.Add(Me.GroupControl43)
        tabSettings.Controls.Add(Me.GroupControl46)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New System.Drawing.Size(787, 706)
        tabSettings.Text = "Settings"
        GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        GroupControl13.Appearance.Options.UseBackColor = True
        GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(XtraScrollableControl6)
        GroupControl13.Location = New System.Drawing.Point(468, 312)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New System.Drawing.Size(223, 82)
        GroupControl13.TabIndex = 140
        GroupControl13.Text = "Stretch Type"
        XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl6.Appearance.Options.UseBackColor = True
        XtraScrollableControl6.Controls.Add(Me.cmbStretch)
        XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl6.Name = "XtraScrollableControl6"
        XtraScrollableControl6.Size = New System.Drawing.Size(219, 57)
        XtraScrollableControl6.TabIndex = 0
        Me.cmbStretch.Location = New System.Drawing.Point(14, 11)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(186, 22)
        Me.cmbStretch.TabIndex = 34
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(193, 610)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(82, 36)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 126
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(193, 573)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(80, 31)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        Me.picStylePicFront.Location = New System.Drawing.Point(282, 573)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(75, 31)
        Me.picStylePicFront.TabIndex = 123
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        Me.picStylePicBack.Location = New System.Drawing.Point(282, 610)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(75, 36)
        Me.picStylePicBack.TabIndex = 124
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        GroupControl36.Appearance.Options.UseBackColor = True
        GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl36.AppearanceCaption.Options.UseFont = True
        GroupControl36.Controls.Add(XtraScrollableControl35)
        GroupControl36.Location = New System.Drawing.Point(13, 247)
        GroupControl36.Name = "GroupControl36"
        GroupControl36.Size = New System.Drawing.Size(207, 106)
        GroupControl36.TabIndex = 33
        GroupControl36.Text = "Dart Length"
        XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl35.Appearance.Options.UseBackColor = True
        XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        XtraScrollableControl35.Controls.Add(LabelControl45)
        XtraScrollableControl35.Controls.Add(LabelControl47)
        XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl35.Name = "XtraScrollableControl35"
        XtraScrollableControl35.Size = New System.Drawing.Size(203, 81)
        XtraScrollableControl35.TabIndex = 0
        Me.cmbBLDartLength.Location = New System.Drawing.Point(121, 43)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.DropDownRows = 15
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(71, 22)
        Me.cmbBLDartLength.TabIndex = 32
        Me.cmbFLDartLength.Location = New System.Drawing.Point(121, 15)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.DropDownRows = 15
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(71, 22)
        Me.cmbFLDartLength.TabIndex = 30
        LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.Location = New System.Drawing.Point(11, 44)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New System.Drawing.Size(37, 16)
        LabelControl45.TabIndex = 26
        LabelControl45.Text = "Back:"
        LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl47.Appearance.Options.UseFont = True
        LabelControl47.Location = New System.Drawing.Point(11, 16)
        LabelControl47.Name = "LabelControl47"
        LabelControl47.Size = New System.Drawing.Size(41, 16)
        LabelControl47.TabIndex = 24
        LabelControl47.Text = "Front:"
        GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        GroupControl7.Appearance.Options.UseBackColor = True
        GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl7.AppearanceCaption.Options.UseFont = True
        GroupControl7.Controls.Add(XtraScrollableControl18)
        GroupControl7.Location = New System.Drawing.Point(13, 366)
        GroupControl7.Name = "GroupControl7"
        GroupControl7.Size = New System.Drawing.Size(207, 116)
        GroupControl7.TabIndex = 32
        GroupControl7.Text = "Dart Position"
        XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl18.Appearance.Options.UseBackColor = True
        XtraScrollableControl18.Controls.Add(Me.cmbBDartPosition)
        XtraScrollableControl18.Controls.Add(Me.cmbFDartPosition)
        XtraScrollableControl18.Controls.Add(LabelControl7)
        XtraScrollableControl18.Controls.Add(LabelControl75)
        XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl18.Name = "XtraScrollableControl18"
        XtraScrollableControl18.Size = New System.Drawing.Size(203, 91)
        XtraScrollableControl18.TabIndex = 0
        Me.cmbBDartPosition.Location = New System.Drawing.Point(121, 45)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBDartPosition.Properties.DropDownRows = 15
        Me.cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBDartPosition.Size = New System.Drawing.Size(71, 22)
        Me.cmbBDartPosition.TabIndex = 35
        Me.cmbFDartPosition.Location = New System.Drawing.Point(121, 13)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFDartPosition.Properties.DropDownRows = 15
        Me.cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFDartPosition.Size = New System.Drawing.Size(71, 22)
        Me.cmbFDartPosition.TabIndex = 34
        LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl7.Appearance.Options.UseFont = True
        LabelControl7.Location = New System.Drawing.Point(9, 48)
        LabelControl7.Name = "LabelControl7"
        LabelControl7.Size = New System.Drawing.Size(96, 16)
        LabelControl7.TabIndex = 29
        LabelControl7.Text = "1st Back Dart:"
        LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl75.Appearance.Options.UseFont = True
        LabelControl75.Location = New System.Drawing.Point(9, 16)
        LabelControl75.Name = "LabelControl75"
        LabelControl75.Size = New System.Drawing.Size(100, 16)
        LabelControl75.TabIndex = 28
        LabelControl75.Text = "1st Front Dart:"
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New System.Drawing.Point(468, 7)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(223, 283)
        GroupControl2.TabIndex = 20
        GroupControl2.Text = "Adjustments"
        XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(Me.LabelControl14)
        XtraScrollableControl49.Controls.Add(LabelControl13)
        XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        XtraScrollableControl49.Controls.Add(Me.LabelControl79)
        XtraScrollableControl49.Controls.Add(Me.cmbSsDrop)
        XtraScrollableControl49.Controls.Add(Me.cmbLowWaist)
        XtraScrollableControl49.Controls.Add(Me.cmbCbDrop)
        XtraScrollableControl49.Controls.Add(Me.cmbCfDrop)
        XtraScrollableControl49.Controls.Add(Me.LabelControl74)
        XtraScrollableControl49.Controls.Add(Me.LabelControl80)
        XtraScrollableControl49.Controls.Add(Me.LabelControl86)
        XtraScrollableControl49.Controls.Add(Me.LabelControl87)
        XtraScrollableControl49.Controls.Add(Me.LabelControl88)
        XtraScrollableControl49.Controls.Add(Me.cmbSsMove)
        XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New System.Drawing.Size(219, 258)
        XtraScrollableControl49.TabIndex = 0
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(23, 172)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl14.TabIndex = 113
        LabelControl13.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl13.Appearance.Options.UseBackColor = True
        LabelControl13.Appearance.Options.UseFont = True
        LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl13.Location = New System.Drawing.Point(23, 58)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New System.Drawing.Size(150, 2)
        LabelControl13.TabIndex = 112
        Me.cmbHipDepth.Location = New System.Drawing.Point(136, 221)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbHipDepth.TabIndex = 37
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(14, 224)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 36
        Me.LabelControl79.Text = "Hip Depth:"
        Me.cmbSsDrop.Location = New System.Drawing.Point(137, 133)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.DropDownRows = 15
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbSsDrop.TabIndex = 32
        Me.cmbLowWaist.Location = New System.Drawing.Point(137, 191)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.DropDownRows = 15
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(63, 22)
        Me.cmbLowWaist.TabIndex = 31
        Me.cmbCbDrop.Location = New System.Drawing.Point(137, 104)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCbDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCbDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbDrop.Properties.DropDownRows = 15
        Me.cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbCbDrop.TabIndex = 31
        Me.cmbCfDrop.Location = New System.Drawing.Point(137, 76)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCfDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCfDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfDrop.Properties.DropDownRows = 15
        Me.cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfDrop.Size = New System.Drawing.Size(63, 22)
        Me.cmbCfDrop.TabIndex = 30
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(13, 194)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Skirt Waist:"
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(15, 136)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl80.TabIndex = 26
        Me.LabelControl80.Text = "Side/Waist Drop:"
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(15, 107)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl86.TabIndex = 25
        Me.LabelControl86.Text = "Cb/Waist Drop:"
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(14, 79)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl87.TabIndex = 24
        Me.LabelControl87.Text = "Cf/Waist Drop:"
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(13, 20)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl88.TabIndex = 23
        Me.LabelControl88.Text = "Sideseam Move:"
        Me.cmbSsMove.Location = New System.Drawing.Point(136, 17)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsMove.Properties.Appearance.Options.UseFont = True
        Me.cmbSsMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsMove.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsMove.Properties.DropDownRows = 15
        Me.cmbSsMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsMove.Size = New System.Drawing.Size(63, 22)
        Me.cmbSsMove.TabIndex = 22
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(13, 138)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(207, 101)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(203, 76)
        Me.XtraScrollableControl43.TabIndex = 0
        Me.cmbHipEase.Location = New System.Drawing.Point(121, 37)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.DropDownRows = 15
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(71, 22)
        Me.cmbHipEase.TabIndex = 31
        Me.cmbWaistEase.Location = New System.Drawing.Point(121, 8)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.DropDownRows = 15
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(71, 22)
        Me.cmbWaistEase.TabIndex = 30
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(11, 43)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(13, 7)
        Me.GroupControl43.Name = "GroupControl43"
    End Sub

End Class
