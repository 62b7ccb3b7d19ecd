Partial Public Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        Me.optLPocket3.TabIndex = 52
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        Me.optLPocket7.Location = New System.Drawing.Point(14, 159)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 51
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        Me.optLPocket10.Location = New System.Drawing.Point(14, 234)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 49
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        Me.optLPocket6.Location = New System.Drawing.Point(14, 209)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 50
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket2.Location = New System.Drawing.Point(14, 59)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(87, 20)
        Me.optLPocket2.TabIndex = 48
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        Me.optLPocket1.Location = New System.Drawing.Point(14, 34)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 47
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(14, 9)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 46
        Me.optLPocket0.Tag = "0"
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(99, 284)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 22)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(17, 270)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(14, 388)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(99, 385)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktBag.TabIndex = 32
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(14, 287)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(14, 336)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(14, 362)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(99, 359)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktDepth.TabIndex = 29
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(99, 333)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(56, 22)
        Me.cmbPktOpen.TabIndex = 28
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(17, 319)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'tabSkirt
        '
        Me.tabSkirt.AutoScroll = True
        Me.tabSkirt.Controls.Add(Me.GroupControl23)
        Me.tabSkirt.Controls.Add(Me.GroupControl45)
        Me.tabSkirt.Controls.Add(Me.GroupControl2)
        Me.tabSkirt.Controls.Add(Me.GroupControl21)
        Me.tabSkirt.Controls.Add(Me.GroupControl8)
        Me.tabSkirt.Controls.Add(Me.GroupControl20)
        Me.tabSkirt.Controls.Add(Me.GroupControl10)
        Me.tabSkirt.Controls.Add(Me.GroupControl15)
        Me.tabSkirt.Controls.Add(Me.GroupControl5)
        Me.tabSkirt.Controls.Add(Me.GroupControl4)
        Me.tabSkirt.Controls.Add(Me.GroupControl12)
        Me.tabSkirt.Controls.Add(Me.GroupControl22)
        Me.tabSkirt.Controls.Add(Me.grpHemSweep)
        Me.tabSkirt.ImageOptions.Image = CType(resources.GetObject("tabSkirt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSkirt.Name = "tabSkirt"
        Me.tabSkirt.Size = New System.Drawing.Size(887, 706)
        Me.tabSkirt.Text = "Skirt"
        '
        'GroupControl23
        '
        Me.GroupControl23.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl23.Appearance.Options.UseBackColor = True
        Me.GroupControl23.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl23.AppearanceCaption.Options.UseFont = True
        Me.GroupControl23.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl23.Location = New System.Drawing.Point(191, 500)
        Me.GroupControl23.Name = "GroupControl23"
        Me.GroupControl23.Size = New System.Drawing.Size(120, 146)
        Me.GroupControl23.TabIndex = 36
        Me.GroupControl23.Text = "Circle Type"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.optCircle4)
        Me.XtraScrollableControl1.Controls.Add(Me.optCircle3)
        Me.XtraScrollableControl1.Controls.Add(Me.optCircle2)
        Me.XtraScrollableControl1.Controls.Add(Me.optCircle1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(116, 121)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'optCircle4
        '
        Me.optCircle4.Enabled = False
        Me.optCircle4.Location = New System.Drawing.Point(8, 87)
        Me.optCircle4.Name = "optCircle4"
        Me.optCircle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle4.Properties.Appearance.Options.UseFont = True
        Me.optCircle4.Properties.Caption = "1/4 Circle"
        Me.optCircle4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCircle4.Properties.RadioGroupIndex = 1
        Me.optCircle4.Size = New System.Drawing.Size(105, 20)
        Me.optCircle4.TabIndex = 4
        Me.optCircle4.TabStop = False
        Me.optCircle4.Tag = "4"
        '
        'optCircle3
        '
        Me.optCircle3.Enabled = False
        Me.optCircle3.Location = New System.Drawing.Point(8, 62)
        Me.optCircle3.Name = "optCircle3"
        Me.optCircle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle3.Properties.Appearance.Options.UseFont = True
        Me.optCircle3.Properties.Caption = "1/2 Circle"
        Me.optCircle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCircle3.Properties.RadioGroupIndex = 1
        Me.optCircle3.Size = New System.Drawing.Size(105, 20)
        Me.optCircle3.TabIndex = 6
        Me.optCircle3.TabStop = False
        Me.optCircle3.Tag = "3"
        '
        'optCircle2
        '
        Me.optCircle2.Enabled = False
        Me.optCircle2.Location = New System.Drawing.Point(8, 37)
        Me.optCircle2.Name = "optCircle2"
        Me.optCircle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle2.Properties.Appearance.Options.UseFont = True
        Me.optCircle2.Properties.Caption = "3/4 Circle"
        Me.optCircle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCircle2.Properties.RadioGroupIndex = 1
        Me.optCircle2.Size = New System.Drawing.Size(105, 20)
        Me.optCircle2.TabIndex = 2
        Me.optCircle2.TabStop = False
        Me.optCircle2.Tag = "2"
        '
        'optCircle1
        '
        Me.optCircle1.EditValue = True
        Me.optCircle1.Enabled = False
        Me.optCircle1.Location = New System.Drawing.Point(8, 12)
        Me.optCircle1.Name = "optCircle1"
        Me.optCircle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircle1.Properties.Appearance.Options.UseFont = True
        Me.optCircle1.Properties.Caption = "Full Circle"
        Me.optCircle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCircle1.Properties.RadioGroupIndex = 1
        Me.optCircle1.Size = New System.Drawing.Size(105, 20)
        Me.optCircle1.TabIndex = 1
        Me.optCircle1.Tag = "1"
        '
        'GroupControl45
        '
        Me.GroupControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl45.Appearance.Options.UseFont = True
        Me.GroupControl45.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl45.AppearanceCaption.Options.UseFont = True
        Me.GroupControl45.Controls.Add(Me.lstSkirtStyles)
        Me.GroupControl45.Location = New System.Drawing.Point(15, 14)
        Me.GroupControl45.Name = "GroupControl45"
        Me.GroupControl45.Size = New System.Drawing.Size(158, 352)
        Me.GroupControl45.TabIndex = 365
        Me.GroupControl45.Text = "Skirt Style"
        '
        'lstSkirtStyles
        '
        Me.lstSkirtStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSkirtStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSkirtStyles.Appearance.Options.UseBackColor = True
        Me.lstSkirtStyles.Appearance.Options.UseFont = True
        Me.lstSkirtStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSkirtStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSkirtStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSkirtStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstSkirtStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSkirtStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSkirtStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstSkirtStyles.AppearanceSelected.Options.UseFont = True
        Me.lstSkirtStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSkirtStyles.ImageList = Me.imgStyles
        Me.lstSkirtStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstSkirtStyles.Name = "lstSkirtStyles"
        Me.lstSkirtStyles.Size = New System.Drawing.Size(154, 327)
        Me.lstSkirtStyles.TabIndex = 361
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl11)
        Me.GroupControl2.Location = New System.Drawing.Point(15, 387)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(158, 105)
        Me.GroupControl2.TabIndex = 71
        Me.GroupControl2.Text = "Skirt Pleats"
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.chkFKickPleat)
        Me.XtraScrollableControl11.Controls.Add(Me.chkBKickPleat)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(154, 80)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'chkFKickPleat
        '
        Me.chkFKickPleat.Enabled = False
        Me.chkFKickPleat.Location = New System.Drawing.Point(12, 10)
        Me.chkFKickPleat.Name = "chkFKickPleat"
        Me.chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        Me.chkFKickPleat.Size = New System.Drawing.Size(129, 20)
        Me.chkFKickPleat.TabIndex = 4
        '
        'chkBKickPleat
        '
        Me.chkBKickPleat.Enabled = False
        Me.chkBKickPleat.Location = New System.Drawing.Point(12, 39)
        Me.chkBKickPleat.Name = "chkBKickPleat"
        Me.chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBKickPleat.Properties.Appearance.Options.UseFont = True
        Me.chkBKickPleat.Properties.Caption = "Back Kick Pleat"
        Me.chkBKickPleat.Size = New System.Drawing.Size(129, 20)
        Me.chkBKickPleat.TabIndex = 5
        '
        'GroupControl21
        '
        Me.GroupControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl21.Appearance.Options.UseBackColor = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.XtraScrollableControl64)
        Me.GroupControl21.Location = New System.Drawing.Point(328, 455)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(137, 178)
        Me.GroupControl21.TabIndex = 70
        Me.GroupControl21.Text = "Flounce Style"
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
        Me.XtraScrollableControl64.Size = New System.Drawing.Size(133, 153)
        Me.XtraScrollableControl64.TabIndex = 0
        '
        'optFlounce5
        '
        Me.optFlounce5.Enabled = False
        Me.optFlounce5.Location = New System.Drawing.Point(11, 113)
        Me.optFlounce5.Name = "optFlounce5"
        Me.optFlounce5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce5.Properties.Appearance.Options.UseFont = True
        Me.optFlounce5.Properties.Caption = "Petal"
        Me.optFlounce5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFlounce5.Properties.RadioGroupIndex = 1
        Me.optFlounce5.Size = New System.Drawing.Size(105, 20)
        Me.optFlounce5.TabIndex = 7
        Me.optFlounce5.TabStop = False
        Me.optFlounce5.Tag = "5"
        '
        'optFlounce4
        '
        Me.optFlounce4.Enabled = False
        Me.optFlounce4.Location = New System.Drawing.Point(11, 88)
        Me.optFlounce4.Name = "optFlounce4"
        Me.optFlounce4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce4.Properties.Appearance.Options.UseFont = True
        Me.optFlounce4.Properties.Caption = "Handkerchief"
        Me.optFlounce4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFlounce4.Properties.RadioGroupIndex = 1
        Me.optFlounce4.Size = New System.Drawing.Size(104, 20)
        Me.optFlounce4.TabIndex = 7
        Me.optFlounce4.TabStop = False
        Me.optFlounce4.Tag = "4"
        '
        'optFlounce3
        '
        Me.optFlounce3.Enabled = False
        Me.optFlounce3.Location = New System.Drawing.Point(10, 63)
        Me.optFlounce3.Name = "optFlounce3"
        Me.optFlounce3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce3.Properties.Appearance.Options.UseFont = True
        Me.optFlounce3.Properties.Caption = "Pleated"
        Me.optFlounce3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFlounce3.Properties.RadioGroupIndex = 1
        Me.optFlounce3.Size = New System.Drawing.Size(105, 20)
        Me.optFlounce3.TabIndex = 6
        Me.optFlounce3.TabStop = False
        Me.optFlounce3.Tag = "3"
        '
        'optFlounce2
        '
        Me.optFlounce2.Enabled = False
        Me.optFlounce2.Location = New System.Drawing.Point(10, 38)
        Me.optFlounce2.Name = "optFlounce2"
        Me.optFlounce2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce2.Properties.Appearance.Options.UseFont = True
        Me.optFlounce2.Properties.Caption = "Gathered"
        Me.optFlounce2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFlounce2.Properties.RadioGroupIndex = 1
        Me.optFlounce2.Size = New System.Drawing.Size(105, 20)
        Me.optFlounce2.TabIndex = 2
        Me.optFlounce2.TabStop = False
        Me.optFlounce2.Tag = "2"
        '
        'optFlounce1
        '
        Me.optFlounce1.EditValue = True
        Me.optFlounce1.Enabled = False
        Me.optFlounce1.Location = New System.Drawing.Point(10, 13)
        Me.optFlounce1.Name = "optFlounce1"
        Me.optFlounce1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlounce1.Properties.Appearance.Options.UseFont = True
        Me.optFlounce1.Properties.Caption = "Circular"
        Me.optFlounce1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFlounce1.Properties.RadioGroupIndex = 1
        Me.optFlounce1.Size = New System.Drawing.Size(105, 20)
        Me.optFlounce1.TabIndex = 1
        Me.optFlounce1.Tag = "1"
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl54)
        Me.GroupControl8.Location = New System.Drawing.Point(487, 14)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(197, 413)
        Me.GroupControl8.TabIndex = 66
        Me.GroupControl8.Text = "Skirt Settings"
        '
        'XtraScrollableControl54
        '
        Me.XtraScrollableControl54.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl54.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl54.Controls.Add(Me.cmbKickPleat)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbLYokeDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbSkirtGathers)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbNumPleats)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbPleatWidth)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbSkirtLength)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbFlareDepth)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl49)
        Me.XtraScrollableControl54.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl54.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl54.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl54.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl54.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl54.Name = "XtraScrollableControl54"
        Me.XtraScrollableControl54.Size = New System.Drawing.Size(193, 388)
        Me.XtraScrollableControl54.TabIndex = 0
        '
        'cmbKickPleat
        '
        Me.cmbKickPleat.Enabled = False
        Me.cmbKickPleat.Location = New System.Drawing.Point(114, 270)
        Me.cmbKickPleat.Name = "cmbKickPleat"
        Me.cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKickPleat.Properties.Appearance.Options.UseFont = True
        Me.cmbKickPleat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKickPleat.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKickPleat.Properties.DropDownRows = 15
        Me.cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        Me.cmbKickPleat.TabIndex = 105
        '
        'LabelControl64
        '
        Me.LabelControl64.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl64.Appearance.Options.UseFont = True
        Me.LabelControl64.Location = New System.Drawing.Point(14, 273)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(90, 16)
        Me.LabelControl64.TabIndex = 104
        Me.LabelControl64.Text = "Kick Pleat Ht:"
        '
        'LabelControl78
        '
        Me.LabelControl78.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl78.Appearance.Options.UseBackColor = True
        Me.LabelControl78.Appearance.Options.UseFont = True
        Me.LabelControl78.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl78.Location = New System.Drawing.Point(19, 308)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl78.TabIndex = 110
        '
        'LabelControl63
        '
        Me.LabelControl63.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl63.Appearance.Options.UseBackColor = True
        Me.LabelControl63.Appearance.Options.UseFont = True
        Me.LabelControl63.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl63.Location = New System.Drawing.Point(19, 204)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl63.TabIndex = 109
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseBackColor = True
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl42.Location = New System.Drawing.Point(20, 125)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(134, 2)
        Me.LabelControl42.TabIndex = 108
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(114, 218)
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
        Me.cmbHipDepth.TabIndex = 107
        '
        'LabelControl79
        '
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(15, 220)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 106
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'LabelControl94
        '
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(13, 246)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl94.TabIndex = 105
        Me.LabelControl94.Text = "Yoke Depth:"
        '
        'cmbLYokeDepth
        '
        Me.cmbLYokeDepth.Enabled = False
        Me.cmbLYokeDepth.Location = New System.Drawing.Point(114, 244)
        Me.cmbLYokeDepth.Name = "cmbLYokeDepth"
        Me.cmbLYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLYokeDepth.Properties.DropDownRows = 15
        Me.cmbLYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLYokeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbLYokeDepth.TabIndex = 104
        '
        'cmbSkirtGathers
        '
        Me.cmbSkirtGathers.Enabled = False
        Me.cmbSkirtGathers.Location = New System.Drawing.Point(114, 37)
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtGathers.Properties.DropDownRows = 15
        Me.cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbSkirtGathers.TabIndex = 101
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(14, 40)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl71.TabIndex = 100
        Me.LabelControl71.Text = "Skirt Gathers:"
        '
        'cmbNumPleats
        '
        Me.cmbNumPleats.Enabled = False
        Me.cmbNumPleats.Location = New System.Drawing.Point(114, 167)
        Me.cmbNumPleats.Name = "cmbNumPleats"
    End Sub

End Class
