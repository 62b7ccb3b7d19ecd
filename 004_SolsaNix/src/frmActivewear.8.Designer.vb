Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivewear))
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(70, 22)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(104, 234)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(70, 22)
        Me.cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(22, 217)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(130, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'optLPocket7
        '
        Me.optLPocket7.Location = New System.Drawing.Point(416, 479)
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
        Me.optLPocket7.Visible = False
        '
        'optLPocket6
        '
        Me.optLPocket6.Location = New System.Drawing.Point(416, 529)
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
        Me.optLPocket6.Visible = False
        '
        'optLPocket10
        '
        Me.optLPocket10.Location = New System.Drawing.Point(416, 554)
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
        Me.optLPocket10.Visible = False
        '
        'tabPants
        '
        Me.tabPants.AutoScroll = True
        Me.tabPants.Controls.Add(Me.GroupControl6)
        Me.tabPants.Controls.Add(Me.GroupControl31)
        Me.tabPants.Controls.Add(Me.GroupControl30)
        Me.tabPants.Controls.Add(Me.GroupControl14)
        Me.tabPants.Controls.Add(Me.GroupControl39)
        Me.tabPants.Controls.Add(Me.GroupControl1)
        Me.tabPants.Controls.Add(Me.GroupControl16)
        Me.tabPants.Controls.Add(Me.GroupControl12)
        Me.tabPants.Controls.Add(Me.grpLegCut1)
        Me.tabPants.Controls.Add(Me.GroupControl40)
        Me.tabPants.Controls.Add(Me.GroupControl2)
        Me.tabPants.ImageOptions.Image = CType(resources.GetObject("tabPants.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Size = New System.Drawing.Size(882, 706)
        Me.tabPants.Text = "Pants/Skirts"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl6.Location = New System.Drawing.Point(333, 404)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(136, 146)
        Me.GroupControl6.TabIndex = 37
        Me.GroupControl6.Text = "Circle Type"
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
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(132, 121)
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
        Me.optCircle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
        Me.optCircle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
        Me.optCircle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
        Me.optCircle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optCircle1.Properties.RadioGroupIndex = 1
        Me.optCircle1.Size = New System.Drawing.Size(105, 20)
        Me.optCircle1.TabIndex = 1
        Me.optCircle1.Tag = "1"
        '
        'GroupControl31
        '
        Me.GroupControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl31.Appearance.Options.UseFont = True
        Me.GroupControl31.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl31.AppearanceCaption.Options.UseFont = True
        Me.GroupControl31.Controls.Add(Me.lstPantStyle)
        Me.GroupControl31.Location = New System.Drawing.Point(17, 11)
        Me.GroupControl31.Name = "GroupControl31"
        Me.GroupControl31.Size = New System.Drawing.Size(148, 169)
        Me.GroupControl31.TabIndex = 365
        Me.GroupControl31.Text = "Pant Style"
        '
        'lstPantStyle
        '
        Me.lstPantStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.lstPantStyle.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPantStyle.Appearance.Options.UseBackColor = True
        Me.lstPantStyle.Appearance.Options.UseFont = True
        Me.lstPantStyle.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstPantStyle.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstPantStyle.AppearanceHighlight.Options.UseBackColor = True
        Me.lstPantStyle.AppearanceHighlight.Options.UseFont = True
        Me.lstPantStyle.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstPantStyle.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstPantStyle.AppearanceSelected.Options.UseBackColor = True
        Me.lstPantStyle.AppearanceSelected.Options.UseFont = True
        Me.lstPantStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPantStyle.ImageList = Me.imgStyles
        Me.lstPantStyle.Location = New System.Drawing.Point(2, 23)
        Me.lstPantStyle.Name = "lstPantStyle"
        Me.lstPantStyle.Size = New System.Drawing.Size(144, 144)
        Me.lstPantStyle.TabIndex = 361
        '
        'GroupControl30
        '
        Me.GroupControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl30.Appearance.Options.UseFont = True
        Me.GroupControl30.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl30.AppearanceCaption.Options.UseFont = True
        Me.GroupControl30.Controls.Add(Me.lstSkirtStyles)
        Me.GroupControl30.Location = New System.Drawing.Point(333, 11)
        Me.GroupControl30.Name = "GroupControl30"
        Me.GroupControl30.Size = New System.Drawing.Size(136, 193)
        Me.GroupControl30.TabIndex = 364
        Me.GroupControl30.Text = "Skirt Style"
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
        Me.lstSkirtStyles.Size = New System.Drawing.Size(132, 168)
        Me.lstSkirtStyles.TabIndex = 361
        '
        'GroupControl14
        '
        Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl14.Appearance.Options.UseBackColor = True
        Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl14.AppearanceCaption.Options.UseFont = True
        Me.GroupControl14.Controls.Add(Me.XtraScrollableControl28)
        Me.GroupControl14.Location = New System.Drawing.Point(333, 216)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(136, 172)
        Me.GroupControl14.TabIndex = 140
        Me.GroupControl14.Text = "Skirt Length"
        '
        'XtraScrollableControl28
        '
        Me.XtraScrollableControl28.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl28.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl28.Controls.Add(Me.optSkirtLength5)
        Me.XtraScrollableControl28.Controls.Add(Me.optSkirtLength4)
        Me.XtraScrollableControl28.Controls.Add(Me.optSkirtLength3)
        Me.XtraScrollableControl28.Controls.Add(Me.optSkirtLength2)
        Me.XtraScrollableControl28.Controls.Add(Me.optSkirtLength1)
        Me.XtraScrollableControl28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl28.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl28.Name = "XtraScrollableControl28"
        Me.XtraScrollableControl28.Size = New System.Drawing.Size(132, 147)
        Me.XtraScrollableControl28.TabIndex = 0
        '
        'optSkirtLength5
        '
        Me.optSkirtLength5.Enabled = False
        Me.optSkirtLength5.Location = New System.Drawing.Point(16, 116)
        Me.optSkirtLength5.Name = "optSkirtLength5"
        Me.optSkirtLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength5.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength5.Properties.Caption = "Floor"
        Me.optSkirtLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength5.Properties.RadioGroupIndex = 1
        Me.optSkirtLength5.Size = New System.Drawing.Size(79, 20)
        Me.optSkirtLength5.TabIndex = 4
        Me.optSkirtLength5.TabStop = False
        Me.optSkirtLength5.Tag = "5"
        '
        'optSkirtLength4
        '
        Me.optSkirtLength4.Enabled = False
        Me.optSkirtLength4.Location = New System.Drawing.Point(16, 89)
        Me.optSkirtLength4.Name = "optSkirtLength4"
        Me.optSkirtLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength4.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength4.Properties.Caption = "Maxi"
        Me.optSkirtLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength4.Properties.RadioGroupIndex = 1
        Me.optSkirtLength4.Size = New System.Drawing.Size(79, 20)
        Me.optSkirtLength4.TabIndex = 3
        Me.optSkirtLength4.TabStop = False
        Me.optSkirtLength4.Tag = "4"
        '
        'optSkirtLength3
        '
        Me.optSkirtLength3.Enabled = False
        Me.optSkirtLength3.Location = New System.Drawing.Point(16, 62)
        Me.optSkirtLength3.Name = "optSkirtLength3"
        Me.optSkirtLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength3.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength3.Properties.Caption = "Midi"
        Me.optSkirtLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength3.Properties.RadioGroupIndex = 1
        Me.optSkirtLength3.Size = New System.Drawing.Size(79, 20)
        Me.optSkirtLength3.TabIndex = 2
        Me.optSkirtLength3.TabStop = False
        Me.optSkirtLength3.Tag = "3"
        '
        'optSkirtLength2
        '
        Me.optSkirtLength2.Enabled = False
        Me.optSkirtLength2.Location = New System.Drawing.Point(16, 35)
        Me.optSkirtLength2.Name = "optSkirtLength2"
        Me.optSkirtLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength2.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength2.Properties.Caption = "Knee"
        Me.optSkirtLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength2.Properties.RadioGroupIndex = 1
        Me.optSkirtLength2.Size = New System.Drawing.Size(79, 20)
        Me.optSkirtLength2.TabIndex = 1
        Me.optSkirtLength2.TabStop = False
        Me.optSkirtLength2.Tag = "2"
        '
        'optSkirtLength1
        '
        Me.optSkirtLength1.EditValue = True
        Me.optSkirtLength1.Enabled = False
        Me.optSkirtLength1.Location = New System.Drawing.Point(16, 8)
        Me.optSkirtLength1.Name = "optSkirtLength1"
        Me.optSkirtLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSkirtLength1.Properties.Appearance.Options.UseFont = True
        Me.optSkirtLength1.Properties.Caption = "Mini"
        Me.optSkirtLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSkirtLength1.Properties.RadioGroupIndex = 1
        Me.optSkirtLength1.Size = New System.Drawing.Size(79, 20)
        Me.optSkirtLength1.TabIndex = 0
        Me.optSkirtLength1.Tag = "1"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(708, 9)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(152, 297)
        Me.GroupControl39.TabIndex = 137
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem9)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem8)
        Me.XtraScrollableControl38.Controls.Add(Me.optHem7)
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
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(148, 272)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(17, 10)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(113, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(17, 229)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Casing"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(113, 20)
        Me.optHem9.TabIndex = 10
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(17, 205)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Ribbing"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(113, 20)
        Me.optHem8.TabIndex = 10
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(17, 181)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Handkerchief"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(113, 20)
        Me.optHem7.TabIndex = 9
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'optHem6
        '
        Me.optHem6.Location = New System.Drawing.Point(17, 157)
        Me.optHem6.Name = "optHem6"
        Me.optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem6.Properties.Appearance.Options.UseFont = True
        Me.optHem6.Properties.Caption = "Godets"
        Me.optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem6.Properties.RadioGroupIndex = 1
        Me.optHem6.Size = New System.Drawing.Size(113, 20)
        Me.optHem6.TabIndex = 8
        Me.optHem6.TabStop = False
        Me.optHem6.Tag = "6"
        '
        'optHem5
        '
        Me.optHem5.Location = New System.Drawing.Point(17, 133)
        Me.optHem5.Name = "optHem5"
        Me.optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem5.Properties.Appearance.Options.UseFont = True
        Me.optHem5.Properties.Caption = "Cuffs"
        Me.optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem5.Properties.RadioGroupIndex = 1
        Me.optHem5.Size = New System.Drawing.Size(113, 20)
        Me.optHem5.TabIndex = 7
        Me.optHem5.TabStop = False
        Me.optHem5.Tag = "5"
        '
        'optHem4
        '
        Me.optHem4.Location = New System.Drawing.Point(17, 109)
        Me.optHem4.Name = "optHem4"
        Me.optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem4.Properties.Appearance.Options.UseFont = True
        Me.optHem4.Properties.Caption = "Flounce"
        Me.optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem4.Properties.RadioGroupIndex = 1
        Me.optHem4.Size = New System.Drawing.Size(113, 20)
        Me.optHem4.TabIndex = 6
        Me.optHem4.TabStop = False
        Me.optHem4.Tag = "4"
        '
        'optHem3
        '
        Me.optHem3.Location = New System.Drawing.Point(17, 85)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Ruffles"
        Me.optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(113, 20)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        '
        'optHem2
        '
        Me.optHem2.Enabled = False
        Me.optHem2.Location = New System.Drawing.Point(17, 61)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Band"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(113, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem1
        '
        Me.optHem1.Location = New System.Drawing.Point(17, 35)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Stirrups"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(113, 20)
        Me.optHem1.TabIndex = 0
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl1.Location = New System.Drawing.Point(482, 404)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(215, 191)
        Me.GroupControl1.TabIndex = 35
        Me.GroupControl1.Text = "Hemline Settings"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.cmbCuffWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl53)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbGodetWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbGodetHeight)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(211, 166)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'cmbCuffWidth
        '
        Me.cmbCuffWidth.Enabled = False
        Me.cmbCuffWidth.Location = New System.Drawing.Point(138, 8)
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
        Me.cmbCuffWidth.TabIndex = 95
        '
        'LabelControl53
        '
        Me.LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl53.Appearance.Options.UseFont = True
        Me.LabelControl53.Location = New System.Drawing.Point(16, 11)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl53.TabIndex = 94
        Me.LabelControl53.Text = "Cuff Width:"
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(138, 121)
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
        Me.cmbGodetWidth.TabIndex = 93
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(138, 92)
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
        Me.cmbGodetHeight.TabIndex = 92
        '
        'cmbRuffleGathers
        '
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(138, 65)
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
        Me.cmbRuffleGathers.TabIndex = 91
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(16, 122)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl51.TabIndex = 90
        Me.LabelControl51.Text = "Godet Width:"
        '
        'LabelControl52
        '
        Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl52.Appearance.Options.UseFont = True
        Me.LabelControl52.Location = New System.Drawing.Point(16, 95)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl52.TabIndex = 89
        Me.LabelControl52.Text = "Godet Height:"
        '
        'LabelControl54
        '
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.Location = New System.Drawing.Point(16, 66)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl54.TabIndex = 88
        Me.LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(16, 38)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl55.TabIndex = 87
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(138, 37)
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
        Me.cmbRuffleWidth.TabIndex = 86
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl26)
        Me.GroupControl16.Location = New System.Drawing.Point(482, 286)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(215, 102)
        Me.GroupControl16.TabIndex = 51
        Me.GroupControl16.Text = "Adjustments"
        '
        'XtraScrollableControl26
        '
        Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl26.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl26.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl73)
    End Sub

End Class
