Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(105, 294)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(67, 22)
        Me.cmbLPocketHeight.TabIndex = 23
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(20, 275)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(17, 404)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(105, 401)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(67, 22)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(17, 297)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(17, 352)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(17, 378)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(105, 375)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(67, 22)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(105, 349)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(67, 22)
        Me.cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(20, 332)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.AutoScroll = True
        Me.XtraTabPage2.Controls.Add(Me.GroupControl39)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl40)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage2.Controls.Add(Me.optClosure8)
        Me.XtraTabPage2.Controls.Add(Me.optClosure2)
        Me.XtraTabPage2.Controls.Add(Me.optClosure1)
        Me.XtraTabPage2.Controls.Add(Me.optClosure7)
        Me.XtraTabPage2.Controls.Add(Me.optClosure6)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl16)
        Me.XtraTabPage2.Controls.Add(Me.optWaist8)
        Me.XtraTabPage2.Controls.Add(Me.optHem12)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl38)
        Me.XtraTabPage2.Controls.Add(Me.picBack)
        Me.XtraTabPage2.Controls.Add(Me.picFront)
        Me.XtraTabPage2.Controls.Add(Me.picStylePicBack)
        Me.XtraTabPage2.Controls.Add(Me.picStylePicFront)
        Me.XtraTabPage2.ImageOptions.Image = CType(resources.GetObject("XtraTabPage2.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(757, 806)
        Me.XtraTabPage2.Text = "Details"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(24, 23)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(154, 377)
        Me.GroupControl39.TabIndex = 140
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optHem14)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem11)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem7)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem8)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem10)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem9)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem6)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem5)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem4)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem3)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem2)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem1)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(150, 352)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optHem14
        '
        Me.optHem14.Location = New System.Drawing.Point(5, 307)
        Me.optHem14.Name = "optHem14"
        Me.optHem14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem14.Properties.Appearance.Options.UseFont = True
        Me.optHem14.Properties.Caption = "Casing"
        Me.optHem14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem14.Properties.RadioGroupIndex = 1
        Me.optHem14.Size = New System.Drawing.Size(105, 20)
        Me.optHem14.TabIndex = 13
        Me.optHem14.TabStop = False
        Me.optHem14.Tag = "14"
        '
        'optHem11
        '
        Me.optHem11.Location = New System.Drawing.Point(7, 280)
        Me.optHem11.Name = "optHem11"
        Me.optHem11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem11.Properties.Appearance.Options.UseFont = True
        Me.optHem11.Properties.Caption = "Pleats"
        Me.optHem11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem11.Properties.RadioGroupIndex = 1
        Me.optHem11.Size = New System.Drawing.Size(105, 20)
        Me.optHem11.TabIndex = 13
        Me.optHem11.TabStop = False
        Me.optHem11.Tag = "11"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(7, 255)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Scallops"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(105, 20)
        Me.optHem7.TabIndex = 13
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(7, 230)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Points"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(105, 20)
        Me.optHem8.TabIndex = 12
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(7, 5)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(105, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem10
        '
        Me.optHem10.Location = New System.Drawing.Point(7, 205)
        Me.optHem10.Name = "optHem10"
        Me.optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem10.Properties.Appearance.Options.UseFont = True
        Me.optHem10.Properties.Caption = "Ribbing"
        Me.optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem10.Properties.RadioGroupIndex = 1
        Me.optHem10.Size = New System.Drawing.Size(105, 20)
        Me.optHem10.TabIndex = 10
        Me.optHem10.TabStop = False
        Me.optHem10.Tag = "10"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(7, 180)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Handkerchief"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(105, 20)
        Me.optHem9.TabIndex = 9
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem6
        '
        Me.optHem6.Location = New System.Drawing.Point(7, 155)
        Me.optHem6.Name = "optHem6"
        Me.optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem6.Properties.Appearance.Options.UseFont = True
        Me.optHem6.Properties.Caption = "Ruffles"
        Me.optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem6.Properties.RadioGroupIndex = 1
        Me.optHem6.Size = New System.Drawing.Size(105, 20)
        Me.optHem6.TabIndex = 8
        Me.optHem6.TabStop = False
        Me.optHem6.Tag = "6"
        '
        'optHem5
        '
        Me.optHem5.Location = New System.Drawing.Point(7, 130)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Cuffs"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(105, 20)
        Me.optHem5.TabIndex = 7
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(7, 105)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Flounce"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(105, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(7, 80)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Godets"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(105, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        '
        'optHem2
        '
        Me.optHem2.Enabled = False
        Me.optHem2.Location = New System.Drawing.Point(7, 55)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Band"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(105, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem1
        '
        Me.optHem1.Location = New System.Drawing.Point(7, 30)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Stirrups"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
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
        Me.GroupControl40.Location = New System.Drawing.Point(190, 120)
        Me.GroupControl40.Name = "GroupControl40"
        Me.GroupControl40.Size = New System.Drawing.Size(131, 126)
        Me.GroupControl40.TabIndex = 139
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
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(127, 101)
        Me.XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        Me.optGodetStyle3.Enabled = False
        Me.optGodetStyle3.Location = New System.Drawing.Point(8, 58)
        Me.optGodetStyle3.Name = "optGodetStyle3"
        Me.optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle3.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle3.Properties.Caption = "Circle"
        Me.optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optGodetStyle3.Properties.RadioGroupIndex = 1
        Me.optGodetStyle3.Size = New System.Drawing.Size(95, 20)
        Me.optGodetStyle3.TabIndex = 2
        Me.optGodetStyle3.TabStop = False
        Me.optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        Me.optGodetStyle2.Enabled = False
        Me.optGodetStyle2.Location = New System.Drawing.Point(8, 32)
        Me.optGodetStyle2.Name = "optGodetStyle2"
        Me.optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle2.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle2.Properties.Caption = "Semi-Circle"
        Me.optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optGodetStyle2.Properties.RadioGroupIndex = 1
        Me.optGodetStyle2.Size = New System.Drawing.Size(95, 20)
        Me.optGodetStyle2.TabIndex = 1
        Me.optGodetStyle2.TabStop = False
        Me.optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        Me.optGodetStyle1.EditValue = True
        Me.optGodetStyle1.Enabled = False
        Me.optGodetStyle1.Location = New System.Drawing.Point(8, 7)
        Me.optGodetStyle1.Name = "optGodetStyle1"
        Me.optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle1.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle1.Properties.Caption = "Triangle"
        Me.optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optGodetStyle1.Properties.RadioGroupIndex = 1
        Me.optGodetStyle1.Size = New System.Drawing.Size(95, 20)
        Me.optGodetStyle1.TabIndex = 0
        Me.optGodetStyle1.Tag = "1"
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl13.Location = New System.Drawing.Point(190, 23)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(131, 73)
        Me.GroupControl13.TabIndex = 141
        Me.GroupControl13.Text = "Belt Loops"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.chkBeltLoops)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(127, 48)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'chkBeltLoops
        '
        Me.chkBeltLoops.Location = New System.Drawing.Point(11, 12)
        Me.chkBeltLoops.Name = "chkBeltLoops"
        Me.chkBeltLoops.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBeltLoops.Properties.Appearance.Options.UseFont = True
        Me.chkBeltLoops.Properties.Caption = "Belt Loops"
        Me.chkBeltLoops.Size = New System.Drawing.Size(91, 20)
        Me.chkBeltLoops.TabIndex = 5
        '
        'optClosure8
        '
        Me.optClosure8.Location = New System.Drawing.Point(280, 497)
        Me.optClosure8.Name = "optClosure8"
        Me.optClosure8.Properties.Caption = "Button Placket"
        Me.optClosure8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optClosure8.Properties.RadioGroupIndex = 1
        Me.optClosure8.Size = New System.Drawing.Size(104, 19)
        Me.optClosure8.TabIndex = 134
        Me.optClosure8.TabStop = False
        Me.optClosure8.Tag = "8"
        Me.optClosure8.Visible = False
        '
        'optClosure2
        '
        Me.optClosure2.Location = New System.Drawing.Point(280, 614)
        Me.optClosure2.Name = "optClosure2"
        Me.optClosure2.Properties.Caption = "Wrap Front"
        Me.optClosure2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optClosure2.Properties.RadioGroupIndex = 1
        Me.optClosure2.Size = New System.Drawing.Size(92, 19)
        Me.optClosure2.TabIndex = 132
        Me.optClosure2.TabStop = False
        Me.optClosure2.Tag = "2"
        Me.optClosure2.Visible = False
        '
        'optClosure1
        '
        Me.optClosure1.Location = New System.Drawing.Point(281, 480)
        Me.optClosure1.Name = "optClosure1"
        Me.optClosure1.Properties.Caption = "Button Front"
        Me.optClosure1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optClosure1.Properties.RadioGroupIndex = 1
        Me.optClosure1.Size = New System.Drawing.Size(104, 19)
        Me.optClosure1.TabIndex = 131
        Me.optClosure1.TabStop = False
        Me.optClosure1.Tag = "1"
        Me.optClosure1.Visible = False
        '
        'optClosure7
        '
        Me.optClosure7.Location = New System.Drawing.Point(280, 516)
        Me.optClosure7.Name = "optClosure7"
        Me.optClosure7.Properties.Caption = "Hidden Placket"
        Me.optClosure7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optClosure7.Properties.RadioGroupIndex = 1
        Me.optClosure7.Size = New System.Drawing.Size(119, 19)
        Me.optClosure7.TabIndex = 135
        Me.optClosure7.TabStop = False
        Me.optClosure7.Tag = "7"
        Me.optClosure7.Visible = False
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(280, 538)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(104, 19)
        Me.optClosure6.TabIndex = 133
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        Me.optClosure6.Visible = False
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl14)
        Me.GroupControl16.Location = New System.Drawing.Point(82, 518)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(132, 105)
        Me.GroupControl16.TabIndex = 137
        Me.GroupControl16.Text = "Waist Fit"
        Me.GroupControl16.Visible = False
        '
        'XtraScrollableControl14
        '
        Me.XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl14.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl14.Controls.Add(Me.optWaistFit3)
        Me.XtraScrollableControl14.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl14.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl14.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl14.Name = "XtraScrollableControl14"
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(128, 80)
        Me.XtraScrollableControl14.TabIndex = 0
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Enabled = False
        Me.optWaistFit3.Location = New System.Drawing.Point(8, 53)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Unfitted"
        Me.optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit3.TabIndex = 6
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Enabled = False
        Me.optWaistFit2.Location = New System.Drawing.Point(8, 31)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit2.TabIndex = 2
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Enabled = False
        Me.optWaistFit1.Location = New System.Drawing.Point(8, 9)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(105, 20)
        Me.optWaistFit1.TabIndex = 1
        Me.optWaistFit1.Tag = "1"
        '
        'optWaist8
        '
        Me.optWaist8.Location = New System.Drawing.Point(280, 563)
        Me.optWaist8.Name = "optWaist8"
        Me.optWaist8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist8.Properties.Appearance.Options.UseFont = True
        Me.optWaist8.Properties.Caption = "Darts/Elastic"
        Me.optWaist8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optWaist8.Properties.RadioGroupIndex = 1
        Me.optWaist8.Size = New System.Drawing.Size(105, 20)
        Me.optWaist8.TabIndex = 136
        Me.optWaist8.TabStop = False
        Me.optWaist8.Tag = "8"
        Me.optWaist8.Visible = False
        '
        'optHem12
        '
        Me.optHem12.Location = New System.Drawing.Point(280, 588)
        Me.optHem12.Name = "optHem12"
        Me.optHem12.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem12.Properties.Appearance.Options.UseFont = True
        Me.optHem12.Properties.Caption = "Footies"
        Me.optHem12.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio5
        Me.optHem12.Properties.RadioGroupIndex = 1
        Me.optHem12.Size = New System.Drawing.Size(105, 20)
        Me.optHem12.TabIndex = 13
        Me.optHem12.TabStop = False
        Me.optHem12.Tag = "12"
        Me.optHem12.Visible = False
        '
        'GroupControl38
        '
        Me.GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl38.Appearance.Options.UseBackColor = True
        Me.GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl38.AppearanceCaption.Options.UseFont = True
        Me.GroupControl38.Controls.Add(Me.XtraScrollableControl37)
        Me.GroupControl38.Location = New System.Drawing.Point(337, 23)
        Me.GroupControl38.Name = "GroupControl38"
        Me.GroupControl38.Size = New System.Drawing.Size(216, 248)
        Me.GroupControl38.TabIndex = 30
        Me.GroupControl38.Text = "Hemline Settings"
        '
        'XtraScrollableControl37
        '
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbCuffWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl53)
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
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(212, 223)
        Me.XtraScrollableControl37.TabIndex = 0
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(24, 135)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl8.TabIndex = 116
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(19, 50)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl7.TabIndex = 115
        '
        'cmbCuffWidth
        '
        Me.cmbCuffWidth.Enabled = False
        Me.cmbCuffWidth.Location = New System.Drawing.Point(135, 14)
        Me.cmbCuffWidth.Name = "cmbCuffWidth"
        Me.cmbCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCuffWidth.Properties.DropDownRows = 15
        Me.cmbCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCuffWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbCuffWidth.TabIndex = 81
        '
        'LabelControl53
        '
        Me.LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl53.Appearance.Options.UseFont = True
        Me.LabelControl53.Location = New System.Drawing.Point(14, 17)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl53.TabIndex = 80
        Me.LabelControl53.Text = "Cuff Width:"
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(135, 179)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.DropDownRows = 15
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    End Sub
End Class
