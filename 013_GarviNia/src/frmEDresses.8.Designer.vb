Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDresses))
        Me.tabSettings.Controls.Add(Me.GroupControl13)
        Me.tabSettings.Controls.Add(Me.grpPantSettings)
        Me.tabSettings.Controls.Add(Me.GroupControl19)
        Me.tabSettings.Controls.Add(Me.GroupControl14)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.GroupControl45)
        Me.tabSettings.Controls.Add(Me.GroupControl8)
        Me.tabSettings.Controls.Add(Me.GroupControl38)
        Me.tabSettings.Controls.Add(Me.GroupControl42)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(846, 706)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.XtraScrollableControl15)
        Me.GroupControl13.Location = New System.Drawing.Point(15, 622)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(236, 68)
        Me.GroupControl13.TabIndex = 140
        Me.GroupControl13.Text = "Stretch Type"
        '
        'XtraScrollableControl15
        '
        Me.XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl15.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl15.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(232, 43)
        Me.XtraScrollableControl15.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(33, 6)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 15
        Me.cmbStretch.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(169, 22)
        Me.cmbStretch.TabIndex = 34
        '
        'grpPantSettings
        '
        Me.grpPantSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPantSettings.Appearance.Options.UseBackColor = True
        Me.grpPantSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPantSettings.AppearanceCaption.Options.UseFont = True
        Me.grpPantSettings.Controls.Add(Me.XtraScrollableControl20)
        Me.grpPantSettings.Location = New System.Drawing.Point(534, 499)
        Me.grpPantSettings.Name = "grpPantSettings"
        Me.grpPantSettings.Size = New System.Drawing.Size(253, 186)
        Me.grpPantSettings.TabIndex = 27
        Me.grpPantSettings.Text = "Pant Settings"
        Me.grpPantSettings.Visible = False
        '
        'XtraScrollableControl20
        '
        Me.XtraScrollableControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl20.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl20.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl41)
        Me.XtraScrollableControl20.Controls.Add(Me.cmbPantLength)
        Me.XtraScrollableControl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl20.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl20.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl20.Name = "XtraScrollableControl20"
        Me.XtraScrollableControl20.Size = New System.Drawing.Size(249, 161)
        Me.XtraScrollableControl20.TabIndex = 0
        '
        'cmbWaistband
        '
        Me.cmbWaistband.Location = New System.Drawing.Point(161, 113)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistband.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistband.Properties.DropDownRows = 15
        Me.cmbWaistband.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistband.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistband.TabIndex = 85
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(12, 117)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl19.TabIndex = 84
        Me.LabelControl19.Text = "Waistline Width:"
        '
        'cmbKneeDepth
        '
        Me.cmbKneeDepth.Location = New System.Drawing.Point(161, 79)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.DropDownRows = 15
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbKneeDepth.TabIndex = 45
        '
        'cmbHemCir
        '
        Me.cmbHemCir.Location = New System.Drawing.Point(162, 46)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHemCir.Properties.DropDownRows = 15
        Me.cmbHemCir.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHemCir.Size = New System.Drawing.Size(63, 22)
        Me.cmbHemCir.TabIndex = 43
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(12, 82)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl21.TabIndex = 42
        Me.LabelControl21.Text = "Knee Depth"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(11, 49)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl27.TabIndex = 40
        Me.LabelControl27.Text = "Hem Circum:"
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl41.TabIndex = 39
        Me.LabelControl41.Text = "Inseam Length:"
        '
        'cmbPantLength
        '
        Me.cmbPantLength.Location = New System.Drawing.Point(162, 14)
        Me.cmbPantLength.Name = "cmbPantLength"
        Me.cmbPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPantLength.Properties.Appearance.Options.UseFont = True
        Me.cmbPantLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantLength.Properties.DropDownRows = 15
        Me.cmbPantLength.Properties.EditFormat.FormatType = Global.DevExpress.Utils.FormatType.Numeric
        Me.cmbPantLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbPantLength.TabIndex = 38
        '
        'GroupControl19
        '
        Me.GroupControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl19.Appearance.Options.UseBackColor = True
        Me.GroupControl19.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl19.AppearanceCaption.Options.UseFont = True
        Me.GroupControl19.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl19.Location = New System.Drawing.Point(534, 14)
        Me.GroupControl19.Name = "GroupControl19"
        Me.GroupControl19.Size = New System.Drawing.Size(253, 126)
        Me.GroupControl19.TabIndex = 137
        Me.GroupControl19.Text = "Armhole Shape"
        '
        'XtraScrollableControl42
        '
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.seBArmLeftRight)
        Me.XtraScrollableControl42.Controls.Add(Me.seFArmLeftRight)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl42.Controls.Add(Me.btnBArmReset)
        Me.XtraScrollableControl42.Controls.Add(Me.btnFArmReset)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl42.Controls.Add(Me.seBArmUpDown)
        Me.XtraScrollableControl42.Controls.Add(Me.seFArmUpDown)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(249, 101)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'seBArmLeftRight
        '
        Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmLeftRight.Location = New System.Drawing.Point(146, 62)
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
        Me.seFArmLeftRight.Location = New System.Drawing.Point(146, 34)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFArmLeftRight.TabIndex = 132
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(149, 7)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl56.TabIndex = 31
        Me.LabelControl56.Text = "Left/Right"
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
        Me.btnBArmReset.Location = New System.Drawing.Point(214, 60)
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
        Me.btnFArmReset.Location = New System.Drawing.Point(214, 32)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFArmReset.TabIndex = 47
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(63, 7)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl57.TabIndex = 31
        Me.LabelControl57.Text = "Up/Down"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(13, 37)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl58.TabIndex = 31
        Me.LabelControl58.Text = "Front:"
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(13, 62)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl59.TabIndex = 30
        Me.LabelControl59.Text = "Back:"
        '
        'seBArmUpDown
        '
        Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmUpDown.Location = New System.Drawing.Point(68, 62)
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
        Me.seFArmUpDown.Location = New System.Drawing.Point(68, 34)
        Me.seFArmUpDown.MenuManager = Me.barTools
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 22)
        Me.seFArmUpDown.TabIndex = 132
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc})
        Me.barTools.MaxItemId = 28
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDefaults, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSloper, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHome.Id = 6
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = "tbHome"
        '
        'tbCharts
        '
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCharts.Id = 7
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = "tbCharts"
        '
        'tbDefaults
        '
        Me.tbDefaults.Caption = "Defaults"
        Me.tbDefaults.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDefaults.Id = 8
        Me.tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDefaults.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Tag = "tbDefaults"
        '
        'tbGuideSheet
        '
        Me.tbGuideSheet.Caption = "Guide Sheet"
        Me.tbGuideSheet.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGuideSheet.Id = 9
        Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.Name = "tbGuideSheet"
        Me.tbGuideSheet.Tag = "tbGuideSheet"
        '
        'tbSloper
        '
        Me.tbSloper.Caption = "Show Overlay"
        Me.tbSloper.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSloper.Id = 10
        Me.tbSloper.ImageOptions.Image = CType(resources.GetObject("tbSloper.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSloper.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSloper.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSloper.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSloper.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSloper.Name = "tbSloper"
        Me.tbSloper.Tag = "tbSloper"
        '
        'tbView
        '
        Me.tbView.Caption = "View"
        Me.tbView.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbView.Id = 5
        Me.tbView.ImageOptions.Image = CType(resources.GetObject("tbView.ImageOptions.Image"), System.Drawing.Image)
        Me.tbView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbEase, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.tbView.Name = "tbView"
        '
        'tbZoomAll
        '
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomAll.Id = 0
        Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.Tag = "tbZoomAll"
        '
        'tbZoomWin
        '
        Me.tbZoomWin.Caption = "Zoom Window"
        Me.tbZoomWin.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomWin.Id = 1
        Me.tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomWin.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.Tag = "tbZoomWin"
        '
        'tbFullScreen
        '
        Me.tbFullScreen.Caption = "Full Screen"
        Me.tbFullScreen.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbFullScreen.Id = 2
        Me.tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFullScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFullScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Tag = "tbFullScreen"
        '
        'tbDecimal
        '
        Me.tbDecimal.Caption = "Decimal Chart"
        Me.tbDecimal.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbDecimal.Id = 3
        Me.tbDecimal.ImageOptions.Image = CType(resources.GetObject("tbDecimal.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDecimal.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDecimal.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDecimal.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Tag = "tbDecimal"
        '
        'tbEase
        '
        Me.tbEase.Caption = "Ease Chart"
        Me.tbEase.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbEase.Id = 4
        Me.tbEase.ImageOptions.Image = CType(resources.GetObject("tbEase.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEase.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEase.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEase.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Tag = "tbEase"
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSave.Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSave.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "tbSave"
        '
        'tbPrint
        '
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbPrint.Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.tbPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "tbPrint"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        '
        'tbCalc
        '
        Me.tbCalc.Caption = "Calc:"
        Me.tbCalc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        Me.tbCalc.Id = 15
        Me.tbCalc.ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCalc.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCalc.Name = "tbCalc"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1512, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 830)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1512, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 781)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1512, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 781)
        '
        'GroupControl14
        '
        Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl14.Appearance.Options.UseBackColor = True
        Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl14.AppearanceCaption.Options.UseFont = True
        Me.GroupControl14.Controls.Add(Me.XtraScrollableControl41)
        Me.GroupControl14.Location = New System.Drawing.Point(534, 151)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(253, 136)
        Me.GroupControl14.TabIndex = 138
        Me.GroupControl14.Text = "Neckline Shape"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl41.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl37)
        Me.XtraScrollableControl41.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl41.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl41.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl41.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(249, 111)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(146, 66)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(146, 38)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        Me.seFNeckLeftRight.TabIndex = 132
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(144, 10)
        Me.LabelControl37.Name = "LabelControl37"
    End Sub

End Class
