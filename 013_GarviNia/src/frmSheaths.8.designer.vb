Partial Class frmSheaths
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSheaths))
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket8)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket3)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket2)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket1)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket0)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbLPocketHeight)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl28)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl31)
        Me.XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl32.Name = "XtraScrollableControl32"
        Me.XtraScrollableControl32.Size = New System.Drawing.Size(178, 314)
        Me.XtraScrollableControl32.TabIndex = 0
        '
        'optLPocket8
        '
        Me.optLPocket8.Location = New System.Drawing.Point(13, 89)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        '
        'optLPocket3
        '
        Me.optLPocket3.Location = New System.Drawing.Point(13, 114)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket3.Properties.Appearance.Options.UseFont = True
        Me.optLPocket3.Properties.Caption = "Inseam"
        Me.optLPocket3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket3.Properties.RadioGroupIndex = 1
        Me.optLPocket3.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket3.TabIndex = 41
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        '
        'optLPocket2
        '
        Me.optLPocket2.Location = New System.Drawing.Point(13, 64)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        '
        'optLPocket1
        '
        Me.optLPocket1.Location = New System.Drawing.Point(13, 39)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 36
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        '
        'optLPocket0
        '
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(13, 14)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 35
        Me.optLPocket0.Tag = "0"
        '
        'cmbLPocketHeight
        '
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(103, 168)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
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
        Me.LabelControl28.Location = New System.Drawing.Point(9, 151)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl28.TabIndex = 22
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(13, 284)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(103, 277)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(13, 171)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(13, 224)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(13, 254)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(103, 249)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(103, 221)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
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
        Me.LabelControl31.Location = New System.Drawing.Point(9, 204)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'optLPocket4
        '
        Me.optLPocket4.Location = New System.Drawing.Point(622, 119)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket4.Visible = False
        '
        'optLPocket10
        '
        Me.optLPocket10.Location = New System.Drawing.Point(622, 94)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 38
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        Me.optLPocket10.Visible = False
        '
        'optLPocket6
        '
        Me.optLPocket6.Location = New System.Drawing.Point(622, 219)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket6.Visible = False
        '
        'optLPocket7
        '
        Me.optLPocket7.Location = New System.Drawing.Point(622, 169)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 40
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        Me.optLPocket7.Visible = False
        '
        'tabDetails
        '
        Me.tabDetails.AutoScroll = True
        Me.tabDetails.Controls.Add(Me.GroupControl9)
        Me.tabDetails.Controls.Add(Me.GroupControl38)
        Me.tabDetails.Controls.Add(Me.GroupControl41)
        Me.tabDetails.Controls.Add(Me.GroupControl40)
        Me.tabDetails.Controls.Add(Me.GroupControl39)
        Me.tabDetails.Controls.Add(Me.GroupControl5)
        Me.tabDetails.Controls.Add(Me.GroupControl4)
        Me.tabDetails.Controls.Add(Me.GroupControl2)
        Me.tabDetails.Controls.Add(Me.grpPleats)
        Me.tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(874, 706)
        Me.tabDetails.Text = "Details"
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.optFDarts18)
        Me.GroupControl9.Controls.Add(Me.picBack)
        Me.GroupControl9.Controls.Add(Me.optFDarts17)
        Me.GroupControl9.Controls.Add(Me.picStylePicBack)
        Me.GroupControl9.Controls.Add(Me.cmbSideDartPos)
        Me.GroupControl9.Controls.Add(Me.picStylePicFront)
        Me.GroupControl9.Controls.Add(Me.optTrain4)
        Me.GroupControl9.Controls.Add(Me.picFront)
        Me.GroupControl9.Controls.Add(Me.cmbFDartPosition)
        Me.GroupControl9.Controls.Add(Me.optFDarts14)
        Me.GroupControl9.Controls.Add(Me.optWaistFit3)
        Me.GroupControl9.Controls.Add(Me.cmbFNeckWidth)
        Me.GroupControl9.Controls.Add(Me.cmbBDartPosition)
        Me.GroupControl9.Controls.Add(Me.optFDarts15)
        Me.GroupControl9.Controls.Add(Me.optHemShape2)
        Me.GroupControl9.Controls.Add(Me.optClosure15)
        Me.GroupControl9.Controls.Add(Me.cmbTummyAdj)
        Me.GroupControl9.Controls.Add(Me.optClosure4)
        Me.GroupControl9.Controls.Add(Me.optClosure6)
        Me.GroupControl9.Location = New System.Drawing.Point(506, 454)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(331, 221)
        Me.GroupControl9.TabIndex = 145
        Me.GroupControl9.Visible = False
        '
        'optFDarts18
        '
        Me.optFDarts18.Location = New System.Drawing.Point(5, 28)
        Me.optFDarts18.Name = "optFDarts18"
        Me.optFDarts18.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts18.Properties.Appearance.Options.UseFont = True
        Me.optFDarts18.Properties.Caption = "Intersecting Gathered"
        Me.optFDarts18.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDarts18.Properties.RadioGroupIndex = 1
        Me.optFDarts18.Size = New System.Drawing.Size(105, 19)
        Me.optFDarts18.TabIndex = 142
        Me.optFDarts18.TabStop = False
        Me.optFDarts18.Tag = "18"
        Me.optFDarts18.Visible = False
        '
        'picBack
        '
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(232, 144)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(82, 17)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 130
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        '
        'optFDarts17
        '
        Me.optFDarts17.Location = New System.Drawing.Point(5, 192)
        Me.optFDarts17.Name = "optFDarts17"
        Me.optFDarts17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts17.Properties.Appearance.Options.UseFont = True
        Me.optFDarts17.Properties.Caption = "X Dart"
        Me.optFDarts17.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDarts17.Properties.RadioGroupIndex = 1
        Me.optFDarts17.Size = New System.Drawing.Size(105, 19)
        Me.optFDarts17.TabIndex = 65
        Me.optFDarts17.TabStop = False
        Me.optFDarts17.Tag = "17"
        Me.optFDarts17.Visible = False
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(232, 121)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(82, 17)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'cmbSideDartPos
        '
        Me.cmbSideDartPos.Location = New System.Drawing.Point(233, 24)
        Me.cmbSideDartPos.Name = "cmbSideDartPos"
        Me.cmbSideDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSideDartPos.Properties.Appearance.Options.UseFont = True
        Me.cmbSideDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSideDartPos.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideDartPos.TabIndex = 68
        Me.cmbSideDartPos.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(233, 87)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(80, 22)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'optTrain4
        '
        Me.optTrain4.Location = New System.Drawing.Point(135, 162)
        Me.optTrain4.Name = "optTrain4"
        Me.optTrain4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrain4.Properties.Appearance.Options.UseFont = True
        Me.optTrain4.Properties.Caption = "Fit/Flare"
        Me.optTrain4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optTrain4.Properties.RadioGroupIndex = 1
        Me.optTrain4.Size = New System.Drawing.Size(82, 19)
        Me.optTrain4.TabIndex = 141
        Me.optTrain4.TabStop = False
        Me.optTrain4.Tag = "4"
        Me.optTrain4.Visible = False
        '
        'picFront
        '
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(233, 57)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(80, 22)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 129
        Me.picFront.TabStop = False
        Me.picFront.Visible = False
        '
        'cmbFDartPosition
        '
        Me.cmbFDartPosition.Enabled = False
        Me.cmbFDartPosition.Location = New System.Drawing.Point(135, 83)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFDartPosition.Size = New System.Drawing.Size(63, 20)
        Me.cmbFDartPosition.TabIndex = 54
        Me.cmbFDartPosition.Visible = False
        '
        'optFDarts14
        '
        Me.optFDarts14.Location = New System.Drawing.Point(5, 54)
        Me.optFDarts14.Name = "optFDarts14"
        Me.optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts14.Properties.Appearance.Options.UseFont = True
        Me.optFDarts14.Properties.Caption = "Asymmetric"
        Me.optFDarts14.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDarts14.Properties.RadioGroupIndex = 1
        Me.optFDarts14.Size = New System.Drawing.Size(105, 19)
        Me.optFDarts14.TabIndex = 17
        Me.optFDarts14.TabStop = False
        Me.optFDarts14.Tag = "14"
        Me.optFDarts14.Visible = False
        '
        'optWaistFit3
        '
        Me.optWaistFit3.Location = New System.Drawing.Point(135, 190)
        Me.optWaistFit3.Name = "optWaistFit3"
        Me.optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit3.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit3.Properties.Caption = "Semi-Fitted"
        Me.optWaistFit3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit3.Properties.RadioGroupIndex = 1
        Me.optWaistFit3.Size = New System.Drawing.Size(108, 19)
        Me.optWaistFit3.TabIndex = 139
        Me.optWaistFit3.TabStop = False
        Me.optWaistFit3.Tag = "3"
        Me.optWaistFit3.Visible = False
        '
        'cmbFNeckWidth
        '
        Me.cmbFNeckWidth.Location = New System.Drawing.Point(135, 53)
        Me.cmbFNeckWidth.Name = "cmbFNeckWidth"
        Me.cmbFNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFNeckWidth.Size = New System.Drawing.Size(63, 20)
        Me.cmbFNeckWidth.TabIndex = 134
        Me.cmbFNeckWidth.Visible = False
        '
        'cmbBDartPosition
        '
        Me.cmbBDartPosition.Enabled = False
        Me.cmbBDartPosition.Location = New System.Drawing.Point(135, 113)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbBDartPosition.Size = New System.Drawing.Size(63, 20)
        Me.cmbBDartPosition.TabIndex = 52
        Me.cmbBDartPosition.Visible = False
        '
        'optFDarts15
        '
        Me.optFDarts15.Location = New System.Drawing.Point(5, 84)
        Me.optFDarts15.Name = "optFDarts15"
        Me.optFDarts15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts15.Properties.Appearance.Options.UseFont = True
        Me.optFDarts15.Properties.Caption = "Intersecting"
        Me.optFDarts15.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDarts15.Properties.RadioGroupIndex = 1
        Me.optFDarts15.Size = New System.Drawing.Size(105, 19)
        Me.optFDarts15.TabIndex = 18
        Me.optFDarts15.TabStop = False
        Me.optFDarts15.Tag = "15"
        Me.optFDarts15.Visible = False
        '
        'optHemShape2
        '
        Me.optHemShape2.Location = New System.Drawing.Point(135, 137)
        Me.optHemShape2.Name = "optHemShape2"
        Me.optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHemShape2.Properties.Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Shirt Tail"
        Me.optHemShape2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(82, 19)
        Me.optHemShape2.TabIndex = 140
        Me.optHemShape2.TabStop = False
        Me.optHemShape2.Tag = "2"
        Me.optHemShape2.Visible = False
        '
        'optClosure15
        '
        Me.optClosure15.Location = New System.Drawing.Point(5, 112)
        Me.optClosure15.Name = "optClosure15"
        Me.optClosure15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure15.Properties.Appearance.Options.UseFont = True
        Me.optClosure15.Properties.Caption = "Scarf Front"
        Me.optClosure15.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure15.Properties.RadioGroupIndex = 1
        Me.optClosure15.Size = New System.Drawing.Size(105, 19)
        Me.optClosure15.TabIndex = 0
        Me.optClosure15.TabStop = False
        Me.optClosure15.Tag = "15"
        Me.optClosure15.Visible = False
        '
        'cmbTummyAdj
        '
        Me.cmbTummyAdj.Enabled = False
        Me.cmbTummyAdj.Location = New System.Drawing.Point(142, 26)
        Me.cmbTummyAdj.Name = "cmbTummyAdj"
        Me.cmbTummyAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTummyAdj.Properties.Appearance.Options.UseFont = True
        Me.cmbTummyAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTummyAdj.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbTummyAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbTummyAdj.Size = New System.Drawing.Size(75, 20)
        Me.cmbTummyAdj.TabIndex = 138
        Me.cmbTummyAdj.Visible = False
        '
        'optClosure4
        '
        Me.optClosure4.Location = New System.Drawing.Point(5, 166)
        Me.optClosure4.Name = "optClosure4"
        Me.optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure4.Properties.Appearance.Options.UseFont = True
        Me.optClosure4.Properties.Caption = "Back Zipper"
        Me.optClosure4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure4.Properties.RadioGroupIndex = 1
        Me.optClosure4.Size = New System.Drawing.Size(105, 19)
        Me.optClosure4.TabIndex = 7
        Me.optClosure4.TabStop = False
        Me.optClosure4.Tag = "4"
        Me.optClosure4.Visible = False
        '
        'optClosure6
        '
        Me.optClosure6.Location = New System.Drawing.Point(5, 140)
        Me.optClosure6.Name = "optClosure6"
        Me.optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure6.Properties.Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure6.Properties.RadioGroupIndex = 1
        Me.optClosure6.Size = New System.Drawing.Size(105, 19)
        Me.optClosure6.TabIndex = 3
        Me.optClosure6.TabStop = False
        Me.optClosure6.Tag = "6"
        Me.optClosure6.Visible = False
        '
        'GroupControl38
        '
        Me.GroupControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl38.Appearance.Options.UseBackColor = True
        Me.GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl38.AppearanceCaption.Options.UseFont = True
        Me.GroupControl38.Controls.Add(Me.XtraScrollableControl37)
        Me.GroupControl38.Location = New System.Drawing.Point(538, 17)
        Me.GroupControl38.Name = "GroupControl38"
        Me.GroupControl38.Size = New System.Drawing.Size(227, 355)
        Me.GroupControl38.TabIndex = 107
        Me.GroupControl38.Text = "Settings"
        '
        'XtraScrollableControl37
        '
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.cmbPleatWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbFHemDepth)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbGodetWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbGodetHeight)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl109)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbTrainLength)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbKickPleat)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl64)
        Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(223, 330)
        Me.XtraScrollableControl37.TabIndex = 0
        '
        'cmbPleatWidth
        '
        Me.cmbPleatWidth.Enabled = False
        Me.cmbPleatWidth.Location = New System.Drawing.Point(145, 245)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPleatWidth.Properties.DropDownRows = 15
        Me.cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPleatWidth.TabIndex = 113
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(13, 248)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl51.TabIndex = 112
        Me.LabelControl51.Text = "Pleat Width:"
        '
        'LabelControl52
        '
        Me.LabelControl52.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl52.Appearance.Options.UseBackColor = True
        Me.LabelControl52.Appearance.Options.UseFont = True
        Me.LabelControl52.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl52.Location = New System.Drawing.Point(13, 191)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl52.TabIndex = 39
        '
        'LabelControl54
        '
        Me.LabelControl54.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseBackColor = True
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl54.Location = New System.Drawing.Point(13, 104)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl54.TabIndex = 39
        '
        'cmbFHemDepth
        '
        Me.cmbFHemDepth.Enabled = False
        Me.cmbFHemDepth.Location = New System.Drawing.Point(145, 64)
        Me.cmbFHemDepth.Name = "cmbFHemDepth"
        Me.cmbFHemDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFHemDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFHemDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFHemDepth.Properties.DropDownRows = 15
        Me.cmbFHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFHemDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbFHemDepth.TabIndex = 32
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(145, 153)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.DropDownRows = 15
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbGodetWidth.TabIndex = 33
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(145, 122)
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        End Sub
End Class
