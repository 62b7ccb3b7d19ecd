Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.optLPocket9.Tag = "9"
        Me.optLPocket8.Location = New System.Drawing.Point(21, 87)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        '
        'optLPocket5
        '
        Me.optLPocket5.Location = New System.Drawing.Point(21, 215)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket5.Properties.Appearance.Options.UseFont = True
        Me.optLPocket5.Properties.Caption = "Trouser"
        Me.optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket5.Properties.RadioGroupIndex = 1
        Me.optLPocket5.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket5.TabIndex = 43
        Me.optLPocket5.TabStop = False
        Me.optLPocket5.Tag = "5"
        '
        'optLPocket4
        '
        Me.optLPocket4.Location = New System.Drawing.Point(21, 190)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        '
        'optLPocket10
        '
        Me.optLPocket10.Location = New System.Drawing.Point(21, 139)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 38
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        '
        'optLPocket3
        '
        Me.optLPocket3.Location = New System.Drawing.Point(21, 112)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket3.Properties.Appearance.Options.UseFont = True
        Me.optLPocket3.Properties.Caption = "Inseam"
        Me.optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket3.Properties.RadioGroupIndex = 1
        Me.optLPocket3.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket3.TabIndex = 41
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        '
        'optLPocket7
        '
        Me.optLPocket7.Location = New System.Drawing.Point(21, 240)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 40
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        '
        'optLPocket6
        '
        Me.optLPocket6.Location = New System.Drawing.Point(21, 290)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        '
        'optLPocket2
        '
        Me.optLPocket2.Location = New System.Drawing.Point(21, 62)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        '
        'optLPocket1
        '
        Me.optLPocket1.Location = New System.Drawing.Point(21, 37)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 36
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        '
        'optLPocket0
        '
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(21, 12)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 35
        Me.optLPocket0.Tag = "0"
        '
        'cmbLPocketHeight
        '
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(105, 345)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(63, 20)
        Me.cmbLPocketHeight.TabIndex = 23
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(21, 328)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(125, 2)
        Me.LabelControl28.TabIndex = 22
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(18, 462)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(105, 459)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(18, 348)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(18, 402)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(18, 432)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(105, 429)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(105, 399)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(21, 379)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(125, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'tabPants
        '
        Me.tabPants.AutoScroll = True
        Me.tabPants.Controls.Add(Me.GroupControl6)
        Me.tabPants.Controls.Add(Me.GroupControl15)
        Me.tabPants.Controls.Add(Me.GroupControl10)
        Me.tabPants.Controls.Add(Me.GroupControl39)
        Me.tabPants.Controls.Add(Me.GroupControl1)
        Me.tabPants.Controls.Add(Me.GroupControl12)
        Me.tabPants.Controls.Add(Me.grpLegCut1)
        Me.tabPants.Controls.Add(Me.GroupControl4)
        Me.tabPants.Controls.Add(Me.GroupControl40)
        Me.tabPants.Controls.Add(Me.GroupControl2)
        Me.tabPants.ImageOptions.Image = CType(resources.GetObject("tabPants.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Size = New System.Drawing.Size(891, 704)
        Me.tabPants.Text = "Pants"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl51)
        Me.GroupControl6.Location = New System.Drawing.Point(174, 181)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(118, 178)
        Me.GroupControl6.TabIndex = 48
        Me.GroupControl6.Text = "Back Darts"
        '
        'XtraScrollableControl51
        '
        Me.XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl51.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts4)
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts3)
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts2)
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts1)
        Me.XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl51.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl51.Name = "XtraScrollableControl51"
        Me.XtraScrollableControl51.Size = New System.Drawing.Size(114, 153)
        Me.XtraScrollableControl51.TabIndex = 0
        '
        'optBWaistDarts4
        '
        Me.optBWaistDarts4.Enabled = False
        Me.optBWaistDarts4.Location = New System.Drawing.Point(11, 104)
        Me.optBWaistDarts4.Name = "optBWaistDarts4"
        Me.optBWaistDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts4.Properties.Caption = "4 Darts"
        Me.optBWaistDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts4.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts4.Size = New System.Drawing.Size(67, 20)
        Me.optBWaistDarts4.TabIndex = 2
        Me.optBWaistDarts4.TabStop = False
        Me.optBWaistDarts4.Tag = "4"
        '
        'optBWaistDarts3
        '
        Me.optBWaistDarts3.Enabled = False
        Me.optBWaistDarts3.Location = New System.Drawing.Point(11, 74)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts3.Properties.Caption = "3 Darts"
        Me.optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts3.Size = New System.Drawing.Size(67, 20)
        Me.optBWaistDarts3.TabIndex = 2
        Me.optBWaistDarts3.TabStop = False
        Me.optBWaistDarts3.Tag = "3"
        '
        'optBWaistDarts2
        '
        Me.optBWaistDarts2.Enabled = False
        Me.optBWaistDarts2.Location = New System.Drawing.Point(11, 43)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts2.Properties.Caption = "2 Darts"
        Me.optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts2.Size = New System.Drawing.Size(67, 20)
        Me.optBWaistDarts2.TabIndex = 1
        Me.optBWaistDarts2.TabStop = False
        Me.optBWaistDarts2.Tag = "2"
        '
        'optBWaistDarts1
        '
        Me.optBWaistDarts1.EditValue = True
        Me.optBWaistDarts1.Enabled = False
        Me.optBWaistDarts1.Location = New System.Drawing.Point(11, 12)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts1.Properties.Caption = "1 Dart"
        Me.optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts1.Size = New System.Drawing.Size(67, 20)
        Me.optBWaistDarts1.TabIndex = 0
        Me.optBWaistDarts1.Tag = "1"
        '
        'GroupControl15
        '
        Me.GroupControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl15.Appearance.Options.UseBackColor = True
        Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl15.AppearanceCaption.Options.UseFont = True
        Me.GroupControl15.Controls.Add(Me.XtraScrollableControl52)
        Me.GroupControl15.Location = New System.Drawing.Point(174, 15)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(118, 155)
        Me.GroupControl15.TabIndex = 47
        Me.GroupControl15.Text = "Front Darts"
        '
        'XtraScrollableControl52
        '
        Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts4)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts3)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts2)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts1)
        Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
        Me.XtraScrollableControl52.Size = New System.Drawing.Size(114, 130)
        Me.XtraScrollableControl52.TabIndex = 0
        '
        'optFWaistDarts4
        '
        Me.optFWaistDarts4.Enabled = False
        Me.optFWaistDarts4.Location = New System.Drawing.Point(12, 93)
        Me.optFWaistDarts4.Name = "optFWaistDarts4"
        Me.optFWaistDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts4.Properties.Caption = "4 Darts"
        Me.optFWaistDarts4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts4.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts4.Size = New System.Drawing.Size(67, 20)
        Me.optFWaistDarts4.TabIndex = 2
        Me.optFWaistDarts4.TabStop = False
        Me.optFWaistDarts4.Tag = "4"
        '
        'optFWaistDarts3
        '
        Me.optFWaistDarts3.Enabled = False
        Me.optFWaistDarts3.Location = New System.Drawing.Point(11, 65)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts3.Properties.Caption = "3 Darts"
        Me.optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts3.Size = New System.Drawing.Size(67, 20)
        Me.optFWaistDarts3.TabIndex = 2
        Me.optFWaistDarts3.TabStop = False
        Me.optFWaistDarts3.Tag = "3"
        '
        'optFWaistDarts2
        '
        Me.optFWaistDarts2.Enabled = False
        Me.optFWaistDarts2.Location = New System.Drawing.Point(11, 37)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts2.Properties.Caption = "2 Darts"
        Me.optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts2.Size = New System.Drawing.Size(67, 20)
        Me.optFWaistDarts2.TabIndex = 1
        Me.optFWaistDarts2.TabStop = False
        Me.optFWaistDarts2.Tag = "2"
        '
        'optFWaistDarts1
        '
        Me.optFWaistDarts1.EditValue = True
        Me.optFWaistDarts1.Enabled = False
        Me.optFWaistDarts1.Location = New System.Drawing.Point(11, 8)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts1.Properties.Caption = "1 Dart"
        Me.optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts1.Size = New System.Drawing.Size(67, 20)
        Me.optFWaistDarts1.TabIndex = 0
        Me.optFWaistDarts1.Tag = "1"
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.XtraScrollableControl60)
        Me.GroupControl10.Location = New System.Drawing.Point(16, 181)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(142, 178)
        Me.GroupControl10.TabIndex = 46
        Me.GroupControl10.Text = "Crotch Cut"
        '
        'XtraScrollableControl60
        '
        Me.XtraScrollableControl60.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl60.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl60.Controls.Add(Me.chkPantGusset)
        Me.XtraScrollableControl60.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl60.Controls.Add(Me.optPantCut3)
        Me.XtraScrollableControl60.Controls.Add(Me.optPantCut2)
        Me.XtraScrollableControl60.Controls.Add(Me.optPantCut1)
        Me.XtraScrollableControl60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl60.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl60.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl60.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl60.Name = "XtraScrollableControl60"
        Me.XtraScrollableControl60.Size = New System.Drawing.Size(138, 153)
        Me.XtraScrollableControl60.TabIndex = 0
        '
        'chkPantGusset
        '
        Me.chkPantGusset.Location = New System.Drawing.Point(7, 109)
        Me.chkPantGusset.Name = "chkPantGusset"
        Me.chkPantGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPantGusset.Properties.Appearance.Options.UseFont = True
        Me.chkPantGusset.Properties.Caption = "Crotch Gusset"
        Me.chkPantGusset.Size = New System.Drawing.Size(120, 20)
        Me.chkPantGusset.TabIndex = 21
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.Location = New System.Drawing.Point(12, 92)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl34.TabIndex = 111
        '
        'optPantCut3
        '
        Me.optPantCut3.Location = New System.Drawing.Point(12, 59)
        Me.optPantCut3.Name = "optPantCut3"
        Me.optPantCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantCut3.Properties.Appearance.Options.UseFont = True
        Me.optPantCut3.Properties.Caption = "Jeans Cut"
        Me.optPantCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut3.Properties.RadioGroupIndex = 1
        Me.optPantCut3.Size = New System.Drawing.Size(105, 20)
        Me.optPantCut3.TabIndex = 2
        Me.optPantCut3.TabStop = False
        Me.optPantCut3.Tag = "3"
        '
        'optPantCut2
        '
        Me.optPantCut2.Location = New System.Drawing.Point(12, 34)
        Me.optPantCut2.Name = "optPantCut2"
        Me.optPantCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantCut2.Properties.Appearance.Options.UseFont = True
        Me.optPantCut2.Properties.Caption = "Trouser Cut"
        Me.optPantCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut2.Properties.RadioGroupIndex = 1
        Me.optPantCut2.Size = New System.Drawing.Size(107, 20)
        Me.optPantCut2.TabIndex = 1
        Me.optPantCut2.TabStop = False
        Me.optPantCut2.Tag = "2"
        '
        'optPantCut1
        '
        Me.optPantCut1.EditValue = True
        Me.optPantCut1.Location = New System.Drawing.Point(12, 9)
        Me.optPantCut1.Name = "optPantCut1"
        Me.optPantCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantCut1.Properties.Appearance.Options.UseFont = True
        Me.optPantCut1.Properties.Caption = "Slack Cut"
        Me.optPantCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut1.Properties.RadioGroupIndex = 1
        Me.optPantCut1.Size = New System.Drawing.Size(107, 20)
        Me.optPantCut1.TabIndex = 0
        Me.optPantCut1.Tag = "1"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(310, 15)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(131, 372)
        Me.GroupControl39.TabIndex = 41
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
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(127, 347)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optHem14
        '
        Me.optHem14.Location = New System.Drawing.Point(10, 303)
        Me.optHem14.Name = "optHem14"
        Me.optHem14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem14.Properties.Appearance.Options.UseFont = True
        Me.optHem14.Properties.Caption = "Casing"
        Me.optHem14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem14.Properties.RadioGroupIndex = 1
        Me.optHem14.Size = New System.Drawing.Size(111, 20)
        Me.optHem14.TabIndex = 13
        Me.optHem14.TabStop = False
        Me.optHem14.Tag = "14"
        '
        'optHem11
        '
        Me.optHem11.Location = New System.Drawing.Point(10, 278)
        Me.optHem11.Name = "optHem11"
        Me.optHem11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem11.Properties.Appearance.Options.UseFont = True
        Me.optHem11.Properties.Caption = "Pleats"
        Me.optHem11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem11.Properties.RadioGroupIndex = 1
        Me.optHem11.Size = New System.Drawing.Size(111, 20)
        Me.optHem11.TabIndex = 13
        Me.optHem11.TabStop = False
        Me.optHem11.Tag = "11"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(10, 253)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Scallops"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(111, 20)
        Me.optHem7.TabIndex = 13
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(10, 228)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Points"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(111, 20)
        Me.optHem8.TabIndex = 12
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(10, 7)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(111, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem10
        '
        Me.optHem10.Location = New System.Drawing.Point(10, 203)
        Me.optHem10.Name = "optHem10"
        Me.optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem10.Properties.Appearance.Options.UseFont = True
        Me.optHem10.Properties.Caption = "Ribbing"
        Me.optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem10.Properties.RadioGroupIndex = 1
        Me.optHem10.Size = New System.Drawing.Size(111, 20)
        Me.optHem10.TabIndex = 10
        Me.optHem10.TabStop = False
        Me.optHem10.Tag = "10"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(10, 178)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Handkerchief"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(111, 20)
        Me.optHem9.TabIndex = 9
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem6
        '
        Me.optHem6.Location = New System.Drawing.Point(10, 153)
        Me.optHem6.Name = "optHem6"
        Me.optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem6.Properties.Appearance.Options.UseFont = True
        Me.optHem6.Properties.Caption = "Ruffles"
        Me.optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem6.Properties.RadioGroupIndex = 1
        Me.optHem6.Size = New System.Drawing.Size(111, 20)
        Me.optHem6.TabIndex = 8
        Me.optHem6.TabStop = False
        Me.optHem6.Tag = "6"
        '
        'optHem5
        '
        Me.optHem5.Location = New System.Drawing.Point(10, 128)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Cuffs"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(111, 20)
        Me.optHem5.TabIndex = 7
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(10, 104)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Flounce"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(111, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(10, 79)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Godets"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(111, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        '
        'optHem2
        '
        Me.optHem2.Location = New System.Drawing.Point(10, 54)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Band"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(111, 20)
        Me.optHem2.TabIndex = 1
    End Sub

End Class
