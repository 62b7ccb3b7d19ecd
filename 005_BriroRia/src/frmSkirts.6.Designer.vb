Partial Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkirts))
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Scallops"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(105, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(13, 83)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Graduated"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(105, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        '
        'optHem2
        '
        Me.optHem2.Location = New System.Drawing.Point(13, 58)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Flounce"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(105, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem1
        '
        Me.optHem1.Location = New System.Drawing.Point(13, 33)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Ruffle"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(105, 20)
        Me.optHem1.TabIndex = 0
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        '
        'GroupControl40
        '
        Me.GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl40.Appearance.Options.UseBackColor = True
        Me.GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl40.AppearanceCaption.Options.UseFont = True
        Me.GroupControl40.Controls.Add(Me.XtraScrollableControl39)
        Me.GroupControl40.Location = New System.Drawing.Point(175, 346)
        Me.GroupControl40.Name = "GroupControl40"
        Me.GroupControl40.Size = New System.Drawing.Size(156, 118)
        Me.GroupControl40.TabIndex = 48
        Me.GroupControl40.Text = "Godet Style"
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
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(152, 93)
        Me.XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        Me.optGodetStyle3.Enabled = False
        Me.optGodetStyle3.Location = New System.Drawing.Point(12, 57)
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
        Me.optGodetStyle2.Location = New System.Drawing.Point(12, 33)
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
        Me.optGodetStyle1.Location = New System.Drawing.Point(12, 9)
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
        'optHemShape6
        '
        Me.optHemShape6.Location = New System.Drawing.Point(461, 534)
        Me.optHemShape6.Name = "optHemShape6"
        Me.optHemShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape6.Properties.Appearance.Options.UseFont = True
        Me.optHemShape6.Properties.Caption = "Rounded"
        Me.optHemShape6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape6.Properties.RadioGroupIndex = 1
        Me.optHemShape6.Size = New System.Drawing.Size(86, 20)
        Me.optHemShape6.TabIndex = 9
        Me.optHemShape6.TabStop = False
        Me.optHemShape6.Tag = "6"
        Me.optHemShape6.Visible = False
        '
        'optHemShape4
        '
        Me.optHemShape4.Location = New System.Drawing.Point(461, 509)
        Me.optHemShape4.Name = "optHemShape4"
        Me.optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape4.Properties.Appearance.Options.UseFont = True
        Me.optHemShape4.Properties.Caption = "V-Center"
        Me.optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape4.Properties.RadioGroupIndex = 1
        Me.optHemShape4.Size = New System.Drawing.Size(86, 20)
        Me.optHemShape4.TabIndex = 6
        Me.optHemShape4.TabStop = False
        Me.optHemShape4.Tag = "4"
        Me.optHemShape4.Visible = False
        '
        'optHemShape2
        '
        Me.optHemShape2.Location = New System.Drawing.Point(455, 475)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Shirt Tail"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(86, 20)
        Me.optHemShape2.TabIndex = 1
        Me.optHemShape2.TabStop = False
        Me.optHemShape2.Tag = "2"
        Me.optHemShape2.Visible = False
        '
        'GroupControl38
        '
        Me.GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl38.Appearance.Options.UseBackColor = True
        Me.GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl38.AppearanceCaption.Options.UseFont = True
        Me.GroupControl38.Controls.Add(Me.XtraScrollableControl37)
        Me.GroupControl38.Controls.Add(Me.cmbBHemDepth)
        Me.GroupControl38.Controls.Add(Me.LabelControl72)
        Me.GroupControl38.Location = New System.Drawing.Point(346, 14)
        Me.GroupControl38.Name = "GroupControl38"
        Me.GroupControl38.Size = New System.Drawing.Size(244, 208)
        Me.GroupControl38.TabIndex = 12
        Me.GroupControl38.Text = "Settings"
        '
        'XtraScrollableControl37
        '
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbFHemDepth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbGodetWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbGodetHeight)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(240, 183)
        Me.XtraScrollableControl37.TabIndex = 0
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(18, 102)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(190, 2)
        Me.LabelControl15.TabIndex = 45
        '
        'cmbFHemDepth
        '
        Me.cmbFHemDepth.Enabled = False
        Me.cmbFHemDepth.Location = New System.Drawing.Point(155, 65)
        Me.cmbFHemDepth.Name = "cmbFHemDepth"
        Me.cmbFHemDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFHemDepth.Properties.DropDownRows = 15
        Me.cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFHemDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFHemDepth.TabIndex = 43
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(19, 68)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(124, 16)
        Me.LabelControl71.TabIndex = 41
        Me.LabelControl71.Text = "Hem Shape Depth:"
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(155, 148)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.DropDownRows = 15
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetWidth.TabIndex = 33
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(155, 120)
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        Me.cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbGodetHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetHeight.Properties.DropDownRows = 15
        Me.cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetHeight.TabIndex = 32
        '
        'cmbRuffleGathers
        '
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(155, 36)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.DropDownRows = 15
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleGathers.TabIndex = 30
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(19, 151)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl51.TabIndex = 27
        Me.LabelControl51.Text = "Godet Width:"
        '
        'LabelControl52
        '
        Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl52.Appearance.Options.UseFont = True
        Me.LabelControl52.Location = New System.Drawing.Point(19, 123)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl52.TabIndex = 26
        Me.LabelControl52.Text = "Godet Height:"
        '
        'LabelControl54
        '
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.Location = New System.Drawing.Point(18, 39)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl54.TabIndex = 24
        Me.LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(18, 10)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl55.TabIndex = 23
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(155, 7)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.DropDownRows = 15
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbRuffleWidth.TabIndex = 22
        '
        'cmbBHemDepth
        '
        Me.cmbBHemDepth.Enabled = False
        Me.cmbBHemDepth.Location = New System.Drawing.Point(133, 274)
        Me.cmbBHemDepth.Name = "cmbBHemDepth"
        Me.cmbBHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBHemDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbBHemDepth.TabIndex = 44
        Me.cmbBHemDepth.Visible = False
        '
        'LabelControl72
        '
        Me.LabelControl72.Location = New System.Drawing.Point(13, 277)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl72.TabIndex = 42
        Me.LabelControl72.Text = "Back Hem Depth:"
        Me.LabelControl72.Visible = False
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.AutoScroll = True
        Me.XtraTabPage7.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl15)
        Me.XtraTabPage7.Controls.Add(Me.picBack)
        Me.XtraTabPage7.Controls.Add(Me.picFront)
        Me.XtraTabPage7.Controls.Add(Me.picStylePicFront)
        Me.XtraTabPage7.Controls.Add(Me.picStylePicBack)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl36)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl47)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl44)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl43)
        Me.XtraTabPage7.Controls.Add(Me.GroupControl46)
        Me.XtraTabPage7.ImageOptions.Image = CType(resources.GetObject("XtraTabPage7.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(785, 706)
        Me.XtraTabPage7.Text = "Settings"
        '
        'optWaist10
        '
        Me.optWaist10.Location = New System.Drawing.Point(79, 30)
        Me.optWaist10.Name = "optWaist10"
        Me.optWaist10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist10.Properties.Appearance.Options.UseFont = True
        Me.optWaist10.Properties.Caption = "Drawstring"
        Me.optWaist10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist10.Properties.RadioGroupIndex = 1
        Me.optWaist10.Size = New System.Drawing.Size(105, 19)
        Me.optWaist10.TabIndex = 143
        Me.optWaist10.TabStop = False
        Me.optWaist10.Tag = "10"
        Me.optWaist10.Visible = False
        '
        'optClosure8
        '
        Me.optClosure8.Location = New System.Drawing.Point(125, 141)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure8.Properties.Appearance.Options.UseFont = True
        Me.optClosure8.Properties.Caption = "Button Placket"
        Me.optClosure8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure8.Properties.RadioGroupIndex = 1
        Me.optClosure8.Size = New System.Drawing.Size(104, 19)
        Me.optClosure8.TabIndex = 132
        Me.optClosure8.TabStop = False
        Me.optClosure8.Tag = "8"
        Me.optClosure8.Visible = False
        '
        'optClosure15
        '
        Me.optClosure15.Enabled = False
        Me.optClosure15.Location = New System.Drawing.Point(93, 56)
        Me.optClosure15.Name = "optClosure15"
        Me.optClosure15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure15.Properties.Appearance.Options.UseFont = True
        Me.optClosure15.Properties.Caption = "Side Button"
        Me.optClosure15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure15.Properties.RadioGroupIndex = 1
        Me.optClosure15.Size = New System.Drawing.Size(92, 19)
        Me.optClosure15.TabIndex = 136
        Me.optClosure15.TabStop = False
        Me.optClosure15.Tag = "15"
        Me.optClosure15.Visible = False
        '
        'optClosure17
        '
        Me.optClosure17.Enabled = False
        Me.optClosure17.Location = New System.Drawing.Point(13, 146)
        Me.optClosure17.Name = "optClosure17"
        Me.optClosure17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure17.Properties.Appearance.Options.UseFont = True
        Me.optClosure17.Properties.Caption = "Side Placket"
        Me.optClosure17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure17.Properties.RadioGroupIndex = 1
        Me.optClosure17.Size = New System.Drawing.Size(108, 19)
        Me.optClosure17.TabIndex = 141
        Me.optClosure17.TabStop = False
        Me.optClosure17.Tag = "17"
        Me.optClosure17.Visible = False
        '
        'optClosure16
        '
        Me.optClosure16.Location = New System.Drawing.Point(13, 121)
        Me.optClosure16.Name = "optClosure16"
        Me.optClosure16.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure16.Properties.Appearance.Options.UseFont = True
        Me.optClosure16.Properties.Caption = "Side Gusset"
        Me.optClosure16.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure16.Properties.RadioGroupIndex = 1
        Me.optClosure16.Size = New System.Drawing.Size(103, 19)
        Me.optClosure16.TabIndex = 142
        Me.optClosure16.TabStop = False
        Me.optClosure16.Tag = "16"
        Me.optClosure16.Visible = False
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.optWaist10)
        Me.GroupControl13.Controls.Add(Me.optWaistFit3)
        Me.GroupControl13.Controls.Add(Me.optClosure8)
        Me.GroupControl13.Controls.Add(Me.CheckEdit1)
        Me.GroupControl13.Controls.Add(Me.optClosure15)
        Me.GroupControl13.Controls.Add(Me.optWaistFit1)
        Me.GroupControl13.Controls.Add(Me.optClosure17)
        Me.GroupControl13.Controls.Add(Me.optWaistFit2)
        Me.GroupControl13.Controls.Add(Me.optClosure16)
        Me.GroupControl13.Controls.Add(Me.optWaist8)
        Me.GroupControl13.Controls.Add(Me.optClosure6)
        Me.GroupControl13.Controls.Add(Me.optClosure7)
        Me.GroupControl13.Location = New System.Drawing.Point(486, 442)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(235, 210)
        Me.GroupControl13.TabIndex = 140
        Me.GroupControl13.Visible = False
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Enabled = False
        Me.optWaistFit3.Location = New System.Drawing.Point(11, 95)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(105, 19)
        Me.optWaistFit3.TabIndex = 6
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Enabled = False
        Me.optWaistFit2.Location = New System.Drawing.Point(11, 75)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(105, 19)
        Me.optWaistFit2.TabIndex = 2
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Enabled = False
        Me.optWaistFit1.Location = New System.Drawing.Point(11, 56)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(105, 19)
        Me.optWaistFit1.TabIndex = 1
        Me.optWaistFit1.Tag = "1"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(5, 25)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckEdit1.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit1.Properties.Caption = "Curved"
        Me.CheckEdit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.CheckEdit1.Properties.RadioGroupIndex = 1
        Me.CheckEdit1.Size = New System.Drawing.Size(111, 19)
        Me.CheckEdit1.TabIndex = 9
        Me.CheckEdit1.TabStop = False
        Me.CheckEdit1.Tag = "10"
        Me.CheckEdit1.Visible = False
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(17, 180)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure6.Properties.Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(104, 19)
        Me.optClosure6.TabIndex = 133
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        Me.optClosure6.Visible = False
        '
        'optClosure7
        '
        Me.optClosure7.Location = New System.Drawing.Point(122, 104)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure7.Properties.Appearance.Options.UseFont = True
        Me.optClosure7.Properties.Caption = "Hidden Placket"
        Me.optClosure7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure7.Properties.RadioGroupIndex = 1
        Me.optClosure7.Size = New System.Drawing.Size(119, 19)
        Me.optClosure7.TabIndex = 134
        Me.optClosure7.TabStop = False
        Me.optClosure7.Tag = "7"
        Me.optClosure7.Visible = False
        '
        'optWaist8
        '
        Me.optWaist8.Location = New System.Drawing.Point(122, 82)
        Me.optWaist8.Name = "optWaist8"
        Me.optWaist8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist8.Properties.Appearance.Options.UseFont = True
        Me.optWaist8.Properties.Caption = "Darts/Elastic"
        Me.optWaist8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist8.Properties.RadioGroupIndex = 1
        Me.optWaist8.Size = New System.Drawing.Size(105, 19)
        Me.optWaist8.TabIndex = 135
        Me.optWaist8.TabStop = False
        Me.optWaist8.Tag = "8"
        Me.optWaist8.Visible = False
        '
        'GroupControl15
        '
        Me.GroupControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl15.Appearance.Options.UseBackColor = True
        Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl15.AppearanceCaption.Options.UseFont = True
        Me.GroupControl15.Controls.Add(Me.XtraScrollableControl22)
        Me.GroupControl15.Location = New System.Drawing.Point(471, 311)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(220, 80)
        Me.GroupControl15.TabIndex = 131
        Me.GroupControl15.Text = "Stretch Type"
        '
        'XtraScrollableControl22
        '
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(216, 55)
        Me.XtraScrollableControl22.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(17, 17)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(181, 22)
        Me.cmbStretch.TabIndex = 34
        '
        'picBack
        '
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(355, 575)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(64, 20)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 130
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'picFront
        '
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(287, 575)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(62, 20)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 129
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(285, 601)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(62, 24)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(355, 601)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(64, 24)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'GroupControl36
        '
        Me.GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl36.Appearance.Options.UseBackColor = True
        Me.GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl36.AppearanceCaption.Options.UseFont = True
        Me.GroupControl36.Controls.Add(Me.XtraScrollableControl35)
        Me.GroupControl36.Location = New System.Drawing.Point(17, 325)
        Me.GroupControl36.Name = "GroupControl36"
        Me.GroupControl36.Size = New System.Drawing.Size(205, 97)
        Me.GroupControl36.TabIndex = 33
        Me.GroupControl36.Text = "Dart Length"
        '
        'XtraScrollableControl35
        '
        Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
        Me.XtraScrollableControl35.Size = New System.Drawing.Size(201, 72)
        Me.XtraScrollableControl35.TabIndex = 0
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Location = New System.Drawing.Point(123, 39)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.DropDownRows = 15
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbBLDartLength.TabIndex = 32
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Location = New System.Drawing.Point(123, 9)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.DropDownRows = 15
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    End Sub
End Class
