Partial Class frmShirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShirts))
    GroupControl14.Appearance.BackColor = Color.White
    GroupControl14.Appearance.Options.UseBackColor = True
    GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl14.AppearanceCaption.Options.UseFont = True
    GroupControl14.Controls.Add(Me.XtraScrollableControl48)
    GroupControl14.Location = New System.Drawing.Point(505, 148)
    GroupControl14.Name = "GroupControl14"
    GroupControl14.Size = New System.Drawing.Size(226, 120)
    GroupControl14.TabIndex = 149
    GroupControl14.Text = "Armhole Shape"
    '
    'XtraScrollableControl48
    '
    XtraScrollableControl48.Appearance.BackColor = Color.White
    XtraScrollableControl48.Appearance.Options.UseBackColor = True
    XtraScrollableControl48.Controls.Add(Me.seBArmLeftRight)
    XtraScrollableControl48.Controls.Add(Me.seFArmLeftRight)
    XtraScrollableControl48.Controls.Add(Me.LabelControl36)
    XtraScrollableControl48.Controls.Add(Me.btnBArmReset)
    XtraScrollableControl48.Controls.Add(Me.btnFArmReset)
    XtraScrollableControl48.Controls.Add(Me.LabelControl91)
    XtraScrollableControl48.Controls.Add(Me.LabelControl92)
    XtraScrollableControl48.Controls.Add(Me.LabelControl93)
    XtraScrollableControl48.Controls.Add(Me.seBArmUpDown)
    XtraScrollableControl48.Controls.Add(Me.seFArmUpDown)
    XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl48.Name = "XtraScrollableControl48"
    XtraScrollableControl48.Size = New System.Drawing.Size(222, 95)
    XtraScrollableControl48.TabIndex = 0
    '
    'seBArmLeftRight
    '
    Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seBArmLeftRight.Location = New System.Drawing.Point(122, 59)
    Me.seBArmLeftRight.Name = "seBArmLeftRight"
    Me.seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seBArmLeftRight.Properties.Appearance.Options.UseFont = True
    Me.seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
    Me.seBArmLeftRight.Size = New System.Drawing.Size(65, 22)
    Me.seBArmLeftRight.TabIndex = 132
    '
    'seFArmLeftRight
    '
    Me.seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seFArmLeftRight.Location = New System.Drawing.Point(122, 31)
    Me.seFArmLeftRight.Name = "seFArmLeftRight"
    Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
    Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
    Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
    Me.seFArmLeftRight.TabIndex = 132
    '
    'LabelControl36
    '
    LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl36.Appearance.Options.UseFont = True
    LabelControl36.Location = New System.Drawing.Point(117, 6)
    LabelControl36.Name = "LabelControl36"
    LabelControl36.Size = New System.Drawing.Size(65, 16)
    LabelControl36.TabIndex = 31
    LabelControl36.Text = "Left/Right"
    '
    'btnBArmReset
    '
    Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBArmReset.Appearance.Options.UseBackColor = True
    Me.btnBArmReset.Appearance.Options.UseFont = True
    Me.btnBArmReset.AutoSize = True
    Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
    Me.btnBArmReset.Location = New System.Drawing.Point(190, 57)
    Me.btnBArmReset.Name = "btnBArmReset"
    Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
    Me.btnBArmReset.TabIndex = 47
    '
    'btnFArmReset
    '
    Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnFArmReset.Appearance.Options.UseBackColor = True
    Me.btnFArmReset.Appearance.Options.UseFont = True
    Me.btnFArmReset.AutoSize = True
    Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
    Me.btnFArmReset.Location = New System.Drawing.Point(190, 29)
    Me.btnFArmReset.Name = "btnFArmReset"
    Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
    Me.btnFArmReset.TabIndex = 47
    '
    'LabelControl91
    '
    LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl91.Appearance.Options.UseFont = True
    LabelControl91.Location = New System.Drawing.Point(53, 6)
    LabelControl91.Name = "LabelControl91"
    LabelControl91.Size = New System.Drawing.Size(59, 16)
    LabelControl91.TabIndex = 31
    LabelControl91.Text = "Up/Down"
    '
    'LabelControl92
    '
    LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl92.Appearance.Options.UseFont = True
    LabelControl92.Location = New System.Drawing.Point(12, 36)
    LabelControl92.Name = "LabelControl92"
    LabelControl92.Size = New System.Drawing.Size(41, 16)
    LabelControl92.TabIndex = 31
    LabelControl92.Text = "Front:"
    '
    'LabelControl93
    '
    LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl93.Appearance.Options.UseFont = True
    LabelControl93.Location = New System.Drawing.Point(12, 61)
    LabelControl93.Name = "LabelControl93"
    LabelControl93.Size = New System.Drawing.Size(37, 16)
    LabelControl93.TabIndex = 30
    LabelControl93.Text = "Back:"
    '
    'seBArmUpDown
    '
    Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seBArmUpDown.Location = New System.Drawing.Point(61, 59)
    Me.seBArmUpDown.Name = "seBArmUpDown"
    Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
    Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seBArmUpDown.Size = New System.Drawing.Size(55, 22)
    Me.seBArmUpDown.TabIndex = 132
    '
    'seFArmUpDown
    '
    Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seFArmUpDown.Location = New System.Drawing.Point(61, 31)
    Me.seFArmUpDown.Name = "seFArmUpDown"
    Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
    Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seFArmUpDown.Size = New System.Drawing.Size(55, 22)
    Me.seFArmUpDown.TabIndex = 132
    '
    'GroupControl38
    '
    GroupControl38.Appearance.BackColor = Color.White
    GroupControl38.Appearance.Options.UseBackColor = True
    GroupControl38.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl38.AppearanceCaption.Options.UseFont = True
    GroupControl38.Controls.Add(Me.XtraScrollableControl37)
    GroupControl38.Controls.Add(Me.cmbBHemDepth)
    GroupControl38.Controls.Add(Me.LabelControl74)
    GroupControl38.Location = New System.Drawing.Point(505, 282)
    GroupControl38.Name = "GroupControl38"
    GroupControl38.Size = New System.Drawing.Size(226, 112)
    GroupControl38.TabIndex = 12
    GroupControl38.Text = "Hemline Settings"
    '
    'XtraScrollableControl37
    '
    XtraScrollableControl37.Appearance.BackColor = Color.White
    XtraScrollableControl37.Appearance.Options.UseBackColor = True
    XtraScrollableControl37.Controls.Add(Me.cmbFHemDepth)
    XtraScrollableControl37.Controls.Add(Me.LabelControl73)
    XtraScrollableControl37.Controls.Add(Me.LabelControl55)
    XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
    XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl37.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl37.Name = "XtraScrollableControl37"
    XtraScrollableControl37.Size = New System.Drawing.Size(222, 87)
    XtraScrollableControl37.TabIndex = 0
    '
    'cmbFHemDepth
    '
    Me.cmbFHemDepth.Enabled = False
    Me.cmbFHemDepth.Location = New System.Drawing.Point(143, 46)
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
    Me.cmbFHemDepth.TabIndex = 32
    '
    'LabelControl73
    '
    LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl73.Appearance.Options.UseFont = True
    LabelControl73.Location = New System.Drawing.Point(6, 48)
    LabelControl73.Name = "LabelControl73"
    LabelControl73.Size = New System.Drawing.Size(124, 16)
    LabelControl73.TabIndex = 26
    LabelControl73.Text = "Hem Shape Depth:"
    '
    'LabelControl55
    '
    LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl55.Appearance.Options.UseFont = True
    LabelControl55.Location = New System.Drawing.Point(7, 15)
    LabelControl55.Name = "LabelControl55"
    LabelControl55.Size = New System.Drawing.Size(99, 16)
    LabelControl55.TabIndex = 23
    LabelControl55.Text = "Hemline Width:"
    '
    'cmbRuffleWidth
    '
    Me.cmbRuffleWidth.Enabled = False
    Me.cmbRuffleWidth.Location = New System.Drawing.Point(143, 13)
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
    Me.cmbBHemDepth.Location = New System.Drawing.Point(140, 349)
    Me.cmbBHemDepth.Name = "cmbBHemDepth"
    Me.cmbBHemDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBHemDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBHemDepth.Size = New System.Drawing.Size(63, 20)
    Me.cmbBHemDepth.TabIndex = 33
    Me.cmbBHemDepth.Visible = False
    '
    'LabelControl74
    '
    Me.LabelControl74.Location = New System.Drawing.Point(20, 352)
    Me.LabelControl74.Name = "LabelControl74"
    Me.LabelControl74.Size = New System.Drawing.Size(82, 13)
    Me.LabelControl74.TabIndex = 27
    Me.LabelControl74.Text = "Back Hem Depth:"
    Me.LabelControl74.Visible = False
    '
    'GroupControl4
    '
    GroupControl4.Appearance.BackColor = Color.White
    GroupControl4.Appearance.Options.UseBackColor = True
    GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl4.AppearanceCaption.Options.UseFont = True
    GroupControl4.Controls.Add(Me.XtraScrollableControl34)
    GroupControl4.Location = New System.Drawing.Point(505, 521)
    GroupControl4.Name = "GroupControl4"
    GroupControl4.Size = New System.Drawing.Size(226, 78)
    GroupControl4.TabIndex = 139
    GroupControl4.Text = "Stretch Type"
    '
    'XtraScrollableControl34
    '
    XtraScrollableControl34.Appearance.BackColor = Color.White
    XtraScrollableControl34.Appearance.Options.UseBackColor = True
    XtraScrollableControl34.Controls.Add(Me.cmbStretch)
    XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl34.Name = "XtraScrollableControl34"
    XtraScrollableControl34.Size = New System.Drawing.Size(222, 53)
    XtraScrollableControl34.TabIndex = 0
    '
    'cmbStretch
    '
    Me.cmbStretch.Location = New System.Drawing.Point(17, 9)
    Me.cmbStretch.Name = "cmbStretch"
    Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbStretch.Properties.Appearance.Options.UseFont = True
    Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbStretch.Properties.DropDownRows = 15
    Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbStretch.Size = New System.Drawing.Size(189, 22)
    Me.cmbStretch.TabIndex = 34
    '
    'picBack
    '
    Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.picBack.Location = New System.Drawing.Point(489, 659)
    Me.picBack.Name = "picBack"
    Me.picBack.Size = New System.Drawing.Size(82, 32)
    Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picBack.TabIndex = 126
    Me.picBack.TabStop = False
    Me.picBack.Visible = False
    '
    'picFront
    '
    Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.picFront.Location = New System.Drawing.Point(491, 613)
    Me.picFront.Name = "picFront"
    Me.picFront.Size = New System.Drawing.Size(80, 40)
    Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picFront.TabIndex = 125
    Me.picFront.TabStop = False
    Me.picFront.Visible = False
    '
    'picStylePicFront
    '
    Me.picStylePicFront.Location = New System.Drawing.Point(577, 614)
    Me.picStylePicFront.Name = "picStylePicFront"
    Me.picStylePicFront.Size = New System.Drawing.Size(78, 39)
    Me.picStylePicFront.TabIndex = 123
    Me.picStylePicFront.TabStop = False
    Me.picStylePicFront.Visible = False
    '
    'picStylePicBack
    '
    Me.picStylePicBack.Location = New System.Drawing.Point(578, 659)
    Me.picStylePicBack.Name = "picStylePicBack"
    Me.picStylePicBack.Size = New System.Drawing.Size(77, 32)
    Me.picStylePicBack.TabIndex = 124
    Me.picStylePicBack.TabStop = False
    Me.picStylePicBack.Visible = False
    '
    'GroupControl47
    '
    GroupControl47.Appearance.BackColor = Color.White
    GroupControl47.Appearance.Options.UseBackColor = True
    GroupControl47.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl47.AppearanceCaption.Options.UseFont = True
    GroupControl47.Controls.Add(Me.XtraScrollableControl46)
    GroupControl47.Location = New System.Drawing.Point(505, 409)
    GroupControl47.Name = "GroupControl47"
    GroupControl47.Size = New System.Drawing.Size(226, 102)
    GroupControl47.TabIndex = 14
    GroupControl47.Text = "Yoke Depth"
    '
    'XtraScrollableControl46
    '
    XtraScrollableControl46.Appearance.BackColor = Color.White
    XtraScrollableControl46.Appearance.Options.UseBackColor = True
    XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
    XtraScrollableControl46.Controls.Add(Me.LabelControl44)
    XtraScrollableControl46.Controls.Add(Me.LabelControl56)
    XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
    XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl46.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl46.Name = "XtraScrollableControl46"
    XtraScrollableControl46.Size = New System.Drawing.Size(222, 77)
    XtraScrollableControl46.TabIndex = 0
    '
    'cmbBYokeDepth
    '
    Me.cmbBYokeDepth.Enabled = False
    Me.cmbBYokeDepth.Location = New System.Drawing.Point(143, 40)
    Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
    Me.cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
    Me.cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBYokeDepth.Properties.DropDownRows = 15
    Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBYokeDepth.Size = New System.Drawing.Size(63, 22)
    Me.cmbBYokeDepth.TabIndex = 30
    '
    'LabelControl44
    '
    LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl44.Appearance.Options.UseFont = True
    LabelControl44.Location = New System.Drawing.Point(15, 43)
    LabelControl44.Name = "LabelControl44"
    LabelControl44.Size = New System.Drawing.Size(74, 16)
    LabelControl44.TabIndex = 24
    LabelControl44.Text = "Back Yoke:"
    '
    'LabelControl56
    '
    LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl56.Appearance.Options.UseFont = True
    LabelControl56.Location = New System.Drawing.Point(15, 12)
    LabelControl56.Name = "LabelControl56"
    LabelControl56.Size = New System.Drawing.Size(78, 16)
    LabelControl56.TabIndex = 23
    LabelControl56.Text = "Front Yoke:"
    '
    'cmbFYokeDepth
    '
    Me.cmbFYokeDepth.Enabled = False
    Me.cmbFYokeDepth.Location = New System.Drawing.Point(143, 9)
    Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
    Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
    Me.cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFYokeDepth.Properties.DropDownRows = 15
    Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFYokeDepth.Size = New System.Drawing.Size(63, 22)
    Me.cmbFYokeDepth.TabIndex = 22
    '
    'GroupControl44
    '
    GroupControl44.Appearance.BackColor = Color.White
    GroupControl44.Appearance.Options.UseBackColor = True
    GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl44.AppearanceCaption.Options.UseFont = True
    GroupControl44.Controls.Add(Me.XtraScrollableControl43)
    GroupControl44.Location = New System.Drawing.Point(18, 157)
    GroupControl44.Name = "GroupControl44"
    GroupControl44.Size = New System.Drawing.Size(231, 127)
    GroupControl44.TabIndex = 13
    GroupControl44.Text = "Ease Settings"
    '
    'XtraScrollableControl43
    '
    XtraScrollableControl43.Appearance.BackColor = Color.White
    XtraScrollableControl43.Appearance.Options.UseBackColor = True
    XtraScrollableControl43.Controls.Add(Me.LabelControl70)
    XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
    XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
    XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
    XtraScrollableControl43.Controls.Add(Me.LabelControl69)
    XtraScrollableControl43.Controls.Add(Me.LabelControl68)
    XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl43.Name = "XtraScrollableControl43"
    XtraScrollableControl43.Size = New System.Drawing.Size(227, 102)
    XtraScrollableControl43.TabIndex = 0
    '
    'LabelControl70
    '
    LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl70.Appearance.Options.UseFont = True
    LabelControl70.Location = New System.Drawing.Point(16, 12)
    LabelControl70.Name = "LabelControl70"
    LabelControl70.Size = New System.Drawing.Size(80, 16)
    LabelControl70.TabIndex = 23
    LabelControl70.Text = "Chest Ease:"
    '
    'cmbHipEase
    '
    Me.cmbHipEase.Enabled = False
    Me.cmbHipEase.Location = New System.Drawing.Point(150, 66)
    Me.cmbHipEase.Name = "cmbHipEase"
    Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
    Me.cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbHipEase.Properties.DropDownRows = 15
    Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbHipEase.Size = New System.Drawing.Size(63, 22)
    Me.cmbHipEase.TabIndex = 31
    '
    'cmbChestEase
    '
    Me.cmbChestEase.Location = New System.Drawing.Point(150, 9)
    Me.cmbChestEase.Name = "cmbChestEase"
    Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
    Me.cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbChestEase.Properties.DropDownRows = 15
    Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbChestEase.Size = New System.Drawing.Size(63, 22)
    Me.cmbChestEase.TabIndex = 22
    '
    'cmbWaistEase
    '
    Me.cmbWaistEase.Enabled = False
    Me.cmbWaistEase.Location = New System.Drawing.Point(150, 37)
    Me.cmbWaistEase.Name = "cmbWaistEase"
    Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
    Me.cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbWaistEase.Properties.DropDownRows = 15
    Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbWaistEase.Size = New System.Drawing.Size(63, 22)
    Me.cmbWaistEase.TabIndex = 30
    '
    'LabelControl69
    '
    LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl69.Appearance.Options.UseFont = True
    LabelControl69.Location = New System.Drawing.Point(17, 40)
    LabelControl69.Name = "LabelControl69"
    LabelControl69.Size = New System.Drawing.Size(79, 16)
    LabelControl69.TabIndex = 24
    LabelControl69.Text = "Waist Ease:"
    '
    'LabelControl68
    '
    LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl68.Appearance.Options.UseFont = True
    LabelControl68.Location = New System.Drawing.Point(18, 69)
    LabelControl68.Name = "LabelControl68"
    LabelControl68.Size = New System.Drawing.Size(62, 16)
    LabelControl68.TabIndex = 25
    LabelControl68.Text = "Hip Ease:"
    '
    'GroupControl43
    '
    GroupControl43.Appearance.BackColor = Color.White
    GroupControl43.Appearance.Options.UseBackColor = True
    GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl43.AppearanceCaption.Options.UseFont = True
    GroupControl43.Controls.Add(Me.XtraScrollableControl42)
    GroupControl43.Location = New System.Drawing.Point(18, 16)
    GroupControl43.Name = "GroupControl43"
    GroupControl43.Size = New System.Drawing.Size(231, 133)
    GroupControl43.TabIndex = 12
    GroupControl43.Text = "Allowances"
    '
    'XtraScrollableControl42
    '
    XtraScrollableControl42.Appearance.BackColor = Color.White
    XtraScrollableControl42.Appearance.Options.UseBackColor = True
    XtraScrollableControl42.Controls.Add(Me.cmbHem)
    XtraScrollableControl42.Controls.Add(Me.cmbFacings)
    XtraScrollableControl42.Controls.Add(Me.LabelControl65)
    XtraScrollableControl42.Controls.Add(Me.LabelControl66)
    XtraScrollableControl42.Controls.Add(Me.LabelControl67)
    XtraScrollableControl42.Controls.Add(Me.cmbSeams)
    XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl42.Name = "XtraScrollableControl42"
    XtraScrollableControl42.Size = New System.Drawing.Size(227, 108)
    XtraScrollableControl42.TabIndex = 0
    '
    'cmbHem
    '
    Me.cmbHem.Location = New System.Drawing.Point(150, 68)
    Me.cmbHem.Name = "cmbHem"
    Me.cmbHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbHem.Properties.Appearance.Options.UseFont = True
    Me.cmbHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbHem.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbHem.Properties.DropDownRows = 15
    Me.cmbHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbHem.Size = New System.Drawing.Size(63, 22)
    Me.cmbHem.TabIndex = 31
    '
    'cmbFacings
    '
    Me.cmbFacings.Location = New System.Drawing.Point(150, 39)
    Me.cmbFacings.Name = "cmbFacings"
    Me.cmbFacings.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFacings.Properties.Appearance.Options.UseFont = True
    Me.cmbFacings.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFacings.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFacings.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFacings.Properties.DropDownRows = 15
    Me.cmbFacings.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFacings.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFacings.Size = New System.Drawing.Size(63, 22)
    Me.cmbFacings.TabIndex = 30
    '
    'LabelControl65
    '
    LabelControl65.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl65.Appearance.Options.UseFont = True
    LabelControl65.Location = New System.Drawing.Point(17, 70)
    LabelControl65.Name = "LabelControl65"
    LabelControl65.Size = New System.Drawing.Size(41, 16)
    LabelControl65.TabIndex = 25
    LabelControl65.Text = "Hems:"
    '
    'LabelControl66
    '
    LabelControl66.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl66.Appearance.Options.UseFont = True
    LabelControl66.Location = New System.Drawing.Point(16, 41)
    LabelControl66.Name = "LabelControl66"
    LabelControl66.Size = New System.Drawing.Size(56, 16)
    LabelControl66.TabIndex = 24
    LabelControl66.Text = "Facings:"
    '
    'LabelControl67
    '
    LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl67.Appearance.Options.UseFont = True
    LabelControl67.Location = New System.Drawing.Point(16, 11)
    LabelControl67.Name = "LabelControl67"
    LabelControl67.Size = New System.Drawing.Size(49, 16)
    LabelControl67.TabIndex = 23
    LabelControl67.Text = "Seams:"
    '
    'cmbSeams
    '
    Me.cmbSeams.Location = New System.Drawing.Point(150, 9)
    Me.cmbSeams.Name = "cmbSeams"
    Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbSeams.Properties.Appearance.Options.UseFont = True
    Me.cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbSeams.Properties.DropDownRows = 15
    Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbSeams.Size = New System.Drawing.Size(63, 22)
    Me.cmbSeams.TabIndex = 22
    '
    'GroupControl45
    '
    GroupControl45.Appearance.BackColor = Color.White
    GroupControl45.Appearance.Options.UseBackColor = True
    GroupControl45.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl45.AppearanceCaption.Options.UseFont = True
    GroupControl45.Controls.Add(Me.XtraScrollableControl44)
    GroupControl45.Location = New System.Drawing.Point(18, 498)
    GroupControl45.Name = "GroupControl45"
    GroupControl45.Size = New System.Drawing.Size(231, 78)
    GroupControl45.TabIndex = 11
    GroupControl45.Text = "Sideseam Placement"
    '
    'XtraScrollableControl44
    '
    XtraScrollableControl44.Appearance.BackColor = Color.White
    XtraScrollableControl44.Appearance.Options.UseBackColor = True
    XtraScrollableControl44.Controls.Add(Me.LabelControl77)
    XtraScrollableControl44.Controls.Add(Me.cmbSideArmPoint)
    XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
    XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
    XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
    XtraScrollableControl44.Name = "XtraScrollableControl44"
    XtraScrollableControl44.Size = New System.Drawing.Size(227, 53)
    XtraScrollableControl44.TabIndex = 0
    '
    'LabelControl77
    '
    LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    LabelControl77.Appearance.Options.UseFont = True
    LabelControl77.Location = New System.Drawing.Point(18, 12)
    LabelControl77.Name = "LabelControl77"
    LabelControl77.Size = New System.Drawing.Size(108, 16)
    LabelControl77.TabIndex = 23
    LabelControl77.Text = "Sideseam Move:"
    '
    'cmbSideArmPoint
    '
    Me.cmbSideArmPoint.Location = New System.Drawing.Point(150, 9)
    Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
    Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
    Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbSideArmPoint.Properties.DropDownRows = 15
    Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbSideArmPoint.Size = New System.Drawing.Size(63, 22)
    Me.cmbSideArmPoint.TabIndex = 22
    '
    'GroupControl46
    '
    GroupControl46.Appearance.BackColor = Color.White
    GroupControl46.Appearance.Options.UseBackColor = True
    GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    GroupControl46.AppearanceCaption.Options.UseFont = True
    GroupControl46.Controls.Add(Me.XtraScrollableControl45)
    GroupControl46.Location = New System.Drawing.Point(268, 16)
    GroupControl46.Name = "GroupControl46"
    GroupControl46.Size = New System.Drawing.Size(216, 560)
    GroupControl46.TabIndex = 11
    GroupControl46.Text = "Settings"
    '
    'XtraScrollableControl45
    '
    XtraScrollableControl45.Appearance.BackColor = Color.White
    XtraScrollableControl45.Appearance.Options.UseBackColor = True
    XtraScrollableControl45.Controls.Add(Me.cmbZipperType)
    End Sub


End Class
