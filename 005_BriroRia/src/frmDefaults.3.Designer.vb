Partial Class frmDefaults
  Inherits DevExpress.XtraEditors.XtraForm

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart3()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
    Me.LabelControl70.Name = "LabelControl70"
    Me.LabelControl70.Size = New System.Drawing.Size(77, 14)
    Me.LabelControl70.TabIndex = 23
    Me.LabelControl70.Text = "Chest Ease:"
    Me.cmbChestEase.Location = New System.Drawing.Point(139, 10)
    Me.cmbChestEase.Name = "cmbChestEase"
    Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
    Me.cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbChestEase.Properties.DropDownRows = 15
    Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbChestEase.Size = New System.Drawing.Size(62, 22)
    Me.cmbChestEase.TabIndex = 22
    Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl14.Appearance.Options.UseBackColor = True
    Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl14.AppearanceCaption.Options.UseFont = True
    Me.GroupControl14.Controls.Add(Me.XtraScrollableControl13)
    Me.GroupControl14.Location = New System.Drawing.Point(519, 147)
    Me.GroupControl14.Name = "GroupControl14"
    Me.GroupControl14.Size = New System.Drawing.Size(209, 120)
    Me.GroupControl14.TabIndex = 47
    Me.GroupControl14.Text = "Armhole Shape"
    Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl13.Controls.Add(Me.seBArmLeftRight)
    Me.XtraScrollableControl13.Controls.Add(Me.seFArmLeftRight)
    Me.XtraScrollableControl13.Controls.Add(Me.LabelControl52)
    Me.XtraScrollableControl13.Controls.Add(Me.btnBArmReset)
    Me.XtraScrollableControl13.Controls.Add(Me.btnFArmReset)
    Me.XtraScrollableControl13.Controls.Add(Me.LabelControl51)
    Me.XtraScrollableControl13.Controls.Add(Me.LabelControl44)
    Me.XtraScrollableControl13.Controls.Add(Me.LabelControl42)
    Me.XtraScrollableControl13.Controls.Add(Me.seBArmUpDown)
    Me.XtraScrollableControl13.Controls.Add(Me.seFArmUpDown)
    Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
    Me.XtraScrollableControl13.Size = New System.Drawing.Size(205, 95)
    Me.XtraScrollableControl13.TabIndex = 0
    '
    'seBArmLeftRight
    '
    Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seBArmLeftRight.Location = New System.Drawing.Point(109, 59)
    Me.seBArmLeftRight.Name = "seBArmLeftRight"
    Me.seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seBArmLeftRight.Properties.Appearance.Options.UseFont = True
    Me.seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
    Me.seBArmLeftRight.Size = New System.Drawing.Size(65, 20)
    Me.seBArmLeftRight.TabIndex = 132
    '
    'seFArmLeftRight
    '
    Me.seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seFArmLeftRight.Location = New System.Drawing.Point(109, 31)
    Me.seFArmLeftRight.Name = "seFArmLeftRight"
    Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
    Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
    Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 20)
    Me.seFArmLeftRight.TabIndex = 132
    '
    'LabelControl52
    '
    Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl52.Appearance.Options.UseFont = True
    Me.LabelControl52.Location = New System.Drawing.Point(112, 11)
    Me.LabelControl52.Name = "LabelControl52"
    Me.LabelControl52.Size = New System.Drawing.Size(61, 14)
    Me.LabelControl52.TabIndex = 31
    Me.LabelControl52.Text = "Left/Right"
    '
    'btnBArmReset
    '
    Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBArmReset.Appearance.Options.UseBackColor = True
    Me.btnBArmReset.Appearance.Options.UseFont = True
    Me.btnBArmReset.AutoSize = True
    Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
    Me.btnBArmReset.Location = New System.Drawing.Point(177, 57)
    Me.btnBArmReset.Name = "btnBArmReset"
    Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
    Me.btnBArmReset.TabIndex = 47
    '
    'btnFArmReset
    '
    Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnFArmReset.Appearance.Options.UseBackColor = True
    Me.btnFArmReset.Appearance.Options.UseFont = True
    Me.btnFArmReset.AutoSize = True
    Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
    Me.btnFArmReset.Location = New System.Drawing.Point(177, 29)
    Me.btnFArmReset.Name = "btnFArmReset"
    Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
    Me.btnFArmReset.TabIndex = 47
    '
    'LabelControl51
    '
    Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl51.Appearance.Options.UseFont = True
    Me.LabelControl51.Location = New System.Drawing.Point(48, 11)
    Me.LabelControl51.Name = "LabelControl51"
    Me.LabelControl51.Size = New System.Drawing.Size(58, 14)
    Me.LabelControl51.TabIndex = 31
    Me.LabelControl51.Text = "Up/Down"
    '
    'LabelControl44
    '
    Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl44.Appearance.Options.UseFont = True
    Me.LabelControl44.Location = New System.Drawing.Point(7, 36)
    Me.LabelControl44.Name = "LabelControl44"
    Me.LabelControl44.Size = New System.Drawing.Size(38, 14)
    Me.LabelControl44.TabIndex = 31
    Me.LabelControl44.Text = "Front:"
    '
    'LabelControl42
    '
    Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl42.Appearance.Options.UseFont = True
    Me.LabelControl42.Location = New System.Drawing.Point(7, 61)
    Me.LabelControl42.Name = "LabelControl42"
    Me.LabelControl42.Size = New System.Drawing.Size(34, 14)
    Me.LabelControl42.TabIndex = 30
    Me.LabelControl42.Text = "Back:"
    '
    'seBArmUpDown
    '
    Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seBArmUpDown.Location = New System.Drawing.Point(48, 59)
    Me.seBArmUpDown.Name = "seBArmUpDown"
    Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
    Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seBArmUpDown.Size = New System.Drawing.Size(55, 20)
    Me.seBArmUpDown.TabIndex = 132
    '
    'seFArmUpDown
    '
    Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seFArmUpDown.Location = New System.Drawing.Point(48, 31)
    Me.seFArmUpDown.MenuManager = Me.barTools
    Me.seFArmUpDown.Name = "seFArmUpDown"
    Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
    Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.seFArmUpDown.Size = New System.Drawing.Size(55, 20)
    Me.seFArmUpDown.TabIndex = 132
    '
    'barTools
    '
    Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
    Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
    Me.barTools.DockControls.Add(Me.barDockControlTop)
    Me.barTools.DockControls.Add(Me.barDockControlBottom)
    Me.barTools.DockControls.Add(Me.barDockControlLeft)
    Me.barTools.DockControls.Add(Me.barDockControlRight)
    Me.barTools.Form = Me
    Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnReset, Me.btnSave, Me.btnPrint, Me.btnHelp, Me.lblScreen})
    Me.barTools.MaxItemId = 19
    Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
    '
    'Bar1
    '
    Me.Bar1.BarName = "barTools"
    Me.Bar1.DockCol = 0
    Me.Bar1.DockRow = 0
    Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
    Me.Bar1.OptionsBar.AllowQuickCustomization = False
    Me.Bar1.OptionsBar.DisableClose = True
    Me.Bar1.OptionsBar.DisableCustomization = True
    Me.Bar1.OptionsBar.DrawBorder = False
    Me.Bar1.OptionsBar.DrawDragBorder = False
    Me.Bar1.OptionsBar.UseWholeRow = True
    Me.Bar1.Text = "Tools"
    '
    'lblScreen
    '
    Me.lblScreen.Caption = "Defaults"
    Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.lblScreen.Id = 16
    Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
    Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
    Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.lblScreen.Name = "lblScreen"
    Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
    '
    'btnPrint
    '
    Me.btnPrint.Caption = "Print"
    Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.btnPrint.Id = 12
    Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
    Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
    Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Tag = ""
    '
    'btnSave
    '
    Me.btnSave.Caption = "Save"
    Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.btnSave.Id = 8
    Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
    Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
    Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Tag = ""
    '
    'btnReset
    '
    Me.btnReset.Caption = "Reset"
    Me.btnReset.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.btnReset.Id = 7
    Me.btnReset.ImageOptions.Image = CType(resources.GetObject("btnReset.ImageOptions.Image"), System.Drawing.Image)
    Me.btnReset.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnReset.ItemAppearance.Normal.Options.UseFont = True
    Me.btnReset.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnReset.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.btnReset.Name = "btnReset"
    Me.btnReset.Tag = ""
    '
    'btnHelp
    '
    Me.btnHelp.Caption = "Help"
    Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.btnHelp.Id = 13
    Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
    Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
    Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.btnHelp.Name = "btnHelp"
    Me.btnHelp.Tag = ""
    '
    'btnDone
    '
    Me.btnDone.Caption = "Done"
    Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
    Me.btnDone.Id = 2
    Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
    Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
    Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
    Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
    Me.btnDone.Name = "btnDone"
    Me.btnDone.Tag = ""
    '
    'barDockControlTop
    '
    Me.barDockControlTop.CausesValidation = False
    Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
    Me.barDockControlTop.Manager = Me.barTools
    Me.barDockControlTop.Size = New System.Drawing.Size(1401, 49)
    '
    'barDockControlBottom
    '
    Me.barDockControlBottom.CausesValidation = False
    Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.barDockControlBottom.Location = New System.Drawing.Point(0, 771)
    Me.barDockControlBottom.Manager = Me.barTools
    Me.barDockControlBottom.Size = New System.Drawing.Size(1401, 0)
    '
    'barDockControlLeft
    '
    Me.barDockControlLeft.CausesValidation = False
    Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
    Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
    Me.barDockControlLeft.Manager = Me.barTools
    Me.barDockControlLeft.Size = New System.Drawing.Size(0, 722)
    '
    'barDockControlRight
    '
    Me.barDockControlRight.CausesValidation = False
    Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
    Me.barDockControlRight.Location = New System.Drawing.Point(1401, 49)
    Me.barDockControlRight.Manager = Me.barTools
    Me.barDockControlRight.Size = New System.Drawing.Size(0, 722)
    '
    'RepositoryItemCalcEdit1
    '
    Me.RepositoryItemCalcEdit1.AutoHeight = False
    Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
    '
    'GroupControl46
    '
    Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl46.Appearance.Options.UseBackColor = True
    Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl46.AppearanceCaption.Options.UseFont = True
    Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
    Me.GroupControl46.Location = New System.Drawing.Point(271, 15)
    Me.GroupControl46.Name = "GroupControl46"
    Me.GroupControl46.Size = New System.Drawing.Size(231, 157)
    Me.GroupControl46.TabIndex = 49
    Me.GroupControl46.Text = "Settings"
    '
    'XtraScrollableControl45
    '
    Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl45.Controls.Add(Me.LabelControl63)
    Me.XtraScrollableControl45.Controls.Add(Me.LabelControl14)
    Me.XtraScrollableControl45.Controls.Add(Me.LabelControl9)
    Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
    Me.XtraScrollableControl45.Controls.Add(Me.cmbSideArmPoint)
    Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
    Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
    Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
    Me.XtraScrollableControl45.Size = New System.Drawing.Size(227, 132)
    Me.XtraScrollableControl45.TabIndex = 0
    '
    'LabelControl63
    '
    Me.LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl63.Appearance.Options.UseFont = True
    Me.LabelControl63.Location = New System.Drawing.Point(14, 43)
    Me.LabelControl63.Name = "LabelControl63"
    Me.LabelControl63.Size = New System.Drawing.Size(103, 14)
    Me.LabelControl63.TabIndex = 58
    Me.LabelControl63.Text = "Sideseam Move:"
    '
    'LabelControl14
    '
    Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl14.Appearance.Options.UseBackColor = True
    Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl14.Location = New System.Drawing.Point(32, 78)
    Me.LabelControl14.Name = "LabelControl14"
    Me.LabelControl14.Size = New System.Drawing.Size(146, 2)
    Me.LabelControl14.TabIndex = 39
    '
    'LabelControl9
    '
    Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl9.Appearance.Options.UseFont = True
    Me.LabelControl9.Location = New System.Drawing.Point(17, 100)
    Me.LabelControl9.Name = "LabelControl9"
    Me.LabelControl9.Size = New System.Drawing.Size(106, 14)
    Me.LabelControl9.TabIndex = 56
    Me.LabelControl9.Text = "Shoulder Height:"
    '
    'cmbShoulderHeight
    '
    Me.cmbShoulderHeight.Location = New System.Drawing.Point(142, 98)
    Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
    Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
    Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbShoulderHeight.Properties.DropDownRows = 15
    Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbShoulderHeight.Size = New System.Drawing.Size(62, 22)
    Me.cmbShoulderHeight.TabIndex = 54
    '
    'cmbSideArmPoint
    '
    Me.cmbSideArmPoint.Location = New System.Drawing.Point(142, 43)
    Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
    Me.cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
    Me.cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbSideArmPoint.Properties.DropDownRows = 15
    Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbSideArmPoint.Size = New System.Drawing.Size(62, 22)
    Me.cmbSideArmPoint.TabIndex = 22
    '
    'cmbArmhole
    '
    Me.cmbArmhole.Location = New System.Drawing.Point(142, 14)
    Me.cmbArmhole.Name = "cmbArmhole"
    Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
    Me.cmbArmhole.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbArmhole.Properties.DropDownRows = 15
    Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbArmhole.Size = New System.Drawing.Size(62, 22)
    Me.cmbArmhole.TabIndex = 31
    '
    'LabelControl82
    '
    Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl82.Appearance.Options.UseFont = True
    Me.LabelControl82.Location = New System.Drawing.Point(17, 16)
    Me.LabelControl82.Name = "LabelControl82"
    Me.LabelControl82.Size = New System.Drawing.Size(98, 14)
    Me.LabelControl82.TabIndex = 25
    Me.LabelControl82.Text = "Armhole Depth:"
    '
    'tabDarts
    '
    Me.tabDarts.Controls.Add(Me.GroupControl37)
    Me.tabDarts.Controls.Add(Me.GroupControl13)
    Me.tabDarts.Controls.Add(Me.GroupControl15)
    Me.tabDarts.Controls.Add(Me.GroupControl10)
    Me.tabDarts.Controls.Add(Me.GroupControl11)
    Me.tabDarts.Controls.Add(Me.GroupControl7)
    Me.tabDarts.Controls.Add(Me.GroupControl36)
    Me.tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
    Me.tabDarts.Name = "tabDarts"
    Me.tabDarts.Size = New System.Drawing.Size(807, 542)
    Me.tabDarts.Text = "Darts"
    '
    'GroupControl37
    '
    Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl37.Appearance.Options.UseBackColor = True
    Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl37.AppearanceCaption.Options.UseFont = True
    Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
    Me.GroupControl37.Location = New System.Drawing.Point(37, 177)
    Me.GroupControl37.Name = "GroupControl37"
    Me.GroupControl37.Size = New System.Drawing.Size(208, 101)
    Me.GroupControl37.TabIndex = 41
    Me.GroupControl37.Text = "Torso Dart Position"
    '
    'XtraScrollableControl36
    '
    Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl36.Controls.Add(Me.cmbFTorsoDartPos)
    Me.XtraScrollableControl36.Controls.Add(Me.LabelControl40)
    Me.XtraScrollableControl36.Controls.Add(Me.cmbBTorsoDartPos)
    Me.XtraScrollableControl36.Controls.Add(Me.LabelControl41)
    Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
    Me.XtraScrollableControl36.Size = New System.Drawing.Size(204, 76)
    Me.XtraScrollableControl36.TabIndex = 0
    '
    'cmbFTorsoDartPos
    '
    Me.cmbFTorsoDartPos.Location = New System.Drawing.Point(119, 15)
    Me.cmbFTorsoDartPos.Name = "cmbFTorsoDartPos"
    Me.cmbFTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFTorsoDartPos.Properties.Appearance.Options.UseFont = True
    Me.cmbFTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFTorsoDartPos.Properties.DropDownRows = 15
    Me.cmbFTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFTorsoDartPos.Size = New System.Drawing.Size(62, 22)
    Me.cmbFTorsoDartPos.TabIndex = 42
    '
    'LabelControl40
    '
    Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl40.Appearance.Options.UseFont = True
    Me.LabelControl40.Location = New System.Drawing.Point(8, 18)
    Me.LabelControl40.Name = "LabelControl40"
    Me.LabelControl40.Size = New System.Drawing.Size(93, 14)
    Me.LabelControl40.TabIndex = 41
    Me.LabelControl40.Text = "1st Front Dart:"
    '
    'cmbBTorsoDartPos
    '
    Me.cmbBTorsoDartPos.Location = New System.Drawing.Point(119, 41)
    Me.cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
    Me.cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
    Me.cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBTorsoDartPos.Properties.DropDownRows = 15
    Me.cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBTorsoDartPos.Size = New System.Drawing.Size(62, 22)
    Me.cmbBTorsoDartPos.TabIndex = 41
    '
    'LabelControl41
    '
    Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl41.Appearance.Options.UseFont = True
    Me.LabelControl41.Location = New System.Drawing.Point(8, 44)
    Me.LabelControl41.Name = "LabelControl41"
    Me.LabelControl41.Size = New System.Drawing.Size(89, 14)
    Me.LabelControl41.TabIndex = 39
    Me.LabelControl41.Text = "1st Back Dart:"
    '
    'GroupControl13
    '
    Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl13.Appearance.Options.UseBackColor = True
    Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl13.AppearanceCaption.Options.UseFont = True
    Me.GroupControl13.Controls.Add(Me.XtraScrollableControl51)
    Me.GroupControl13.Location = New System.Drawing.Point(459, 163)
    Me.GroupControl13.Name = "GroupControl13"
    Me.GroupControl13.Size = New System.Drawing.Size(167, 115)
    Me.GroupControl13.TabIndex = 40
    Me.GroupControl13.Text = "Back Waist Darts"
    '
    'XtraScrollableControl51
    '
    Me.XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl51.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts3)
    Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts2)
    Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts1)
    Me.XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl51.Name = "XtraScrollableControl51"
    Me.XtraScrollableControl51.Size = New System.Drawing.Size(163, 90)
    Me.XtraScrollableControl51.TabIndex = 0
    '
    'optBWaistDarts3
    '
    Me.optBWaistDarts3.Location = New System.Drawing.Point(13, 60)
    Me.optBWaistDarts3.Name = "optBWaistDarts3"
    Me.optBWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBWaistDarts3.Properties.Appearance.Options.UseFont = True
    Me.optBWaistDarts3.Properties.Caption = "3 Darts"
    Me.optBWaistDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optBWaistDarts3.Properties.RadioGroupIndex = 1
    Me.optBWaistDarts3.Size = New System.Drawing.Size(78, 19)
    Me.optBWaistDarts3.TabIndex = 2
    Me.optBWaistDarts3.TabStop = False
    Me.optBWaistDarts3.Tag = "3"
    '
    'optBWaistDarts2
    '
    Me.optBWaistDarts2.Location = New System.Drawing.Point(14, 34)
    Me.optBWaistDarts2.Name = "optBWaistDarts2"
    Me.optBWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBWaistDarts2.Properties.Appearance.Options.UseFont = True
    Me.optBWaistDarts2.Properties.Caption = "2 Darts"
    Me.optBWaistDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optBWaistDarts2.Properties.RadioGroupIndex = 1
    Me.optBWaistDarts2.Size = New System.Drawing.Size(78, 19)
    Me.optBWaistDarts2.TabIndex = 1
    Me.optBWaistDarts2.TabStop = False
    Me.optBWaistDarts2.Tag = "2"
    '
    'optBWaistDarts1
    '
    Me.optBWaistDarts1.Location = New System.Drawing.Point(14, 10)
    Me.optBWaistDarts1.Name = "optBWaistDarts1"
    Me.optBWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBWaistDarts1.Properties.Appearance.Options.UseFont = True
    Me.optBWaistDarts1.Properties.Caption = "1 Dart"
    Me.optBWaistDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optBWaistDarts1.Properties.RadioGroupIndex = 1
    Me.optBWaistDarts1.Size = New System.Drawing.Size(78, 19)
    Me.optBWaistDarts1.TabIndex = 0
    Me.optBWaistDarts1.TabStop = False
    Me.optBWaistDarts1.Tag = "1"
    '
    'GroupControl15
    '
    Me.GroupControl15.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl15.Appearance.Options.UseBackColor = True
    Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl15.AppearanceCaption.Options.UseFont = True
    Me.GroupControl15.Controls.Add(Me.XtraScrollableControl52)
    Me.GroupControl15.Location = New System.Drawing.Point(459, 13)
    Me.GroupControl15.Name = "GroupControl15"
    Me.GroupControl15.Size = New System.Drawing.Size(167, 135)
    Me.GroupControl15.TabIndex = 39
    Me.GroupControl15.Text = "Front Waist Darts"
    '
    'XtraScrollableControl52
    '
    Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts0)
    Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts3)
    Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts2)
    Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts1)
    Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
    Me.XtraScrollableControl52.Size = New System.Drawing.Size(163, 110)
    Me.XtraScrollableControl52.TabIndex = 0
    '
    'optFWaistDarts0
    '
    Me.optFWaistDarts0.Location = New System.Drawing.Point(14, 9)
    Me.optFWaistDarts0.Name = "optFWaistDarts0"
    Me.optFWaistDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFWaistDarts0.Properties.Appearance.Options.UseFont = True
    Me.optFWaistDarts0.Properties.Caption = "0 Darts"
    Me.optFWaistDarts0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optFWaistDarts0.Properties.RadioGroupIndex = 1
    Me.optFWaistDarts0.Size = New System.Drawing.Size(78, 19)
    Me.optFWaistDarts0.TabIndex = 3
    Me.optFWaistDarts0.TabStop = False
    Me.optFWaistDarts0.Tag = "0"
    '
    'optFWaistDarts3
    '
    Me.optFWaistDarts3.Location = New System.Drawing.Point(14, 84)
    Me.optFWaistDarts3.Name = "optFWaistDarts3"
    Me.optFWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFWaistDarts3.Properties.Appearance.Options.UseFont = True
    Me.optFWaistDarts3.Properties.Caption = "3 Darts"
    Me.optFWaistDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optFWaistDarts3.Properties.RadioGroupIndex = 1
    Me.optFWaistDarts3.Size = New System.Drawing.Size(78, 19)
    Me.optFWaistDarts3.TabIndex = 2
    Me.optFWaistDarts3.TabStop = False
    Me.optFWaistDarts3.Tag = "3"
    '
    'optFWaistDarts2
    '
    Me.optFWaistDarts2.Location = New System.Drawing.Point(14, 59)
    Me.optFWaistDarts2.Name = "optFWaistDarts2"
    Me.optFWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFWaistDarts2.Properties.Appearance.Options.UseFont = True
    Me.optFWaistDarts2.Properties.Caption = "2 Darts"
    Me.optFWaistDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optFWaistDarts2.Properties.RadioGroupIndex = 1
    Me.optFWaistDarts2.Size = New System.Drawing.Size(78, 19)
    Me.optFWaistDarts2.TabIndex = 1
    Me.optFWaistDarts2.TabStop = False
    Me.optFWaistDarts2.Tag = "2"
    '
    'optFWaistDarts1
    '
    Me.optFWaistDarts1.Location = New System.Drawing.Point(14, 34)
    Me.optFWaistDarts1.Name = "optFWaistDarts1"
    Me.optFWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFWaistDarts1.Properties.Appearance.Options.UseFont = True
    Me.optFWaistDarts1.Properties.Caption = "1 Dart"
    Me.optFWaistDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optFWaistDarts1.Properties.RadioGroupIndex = 1
    Me.optFWaistDarts1.Size = New System.Drawing.Size(78, 19)
    Me.optFWaistDarts1.TabIndex = 0
    Me.optFWaistDarts1.TabStop = False
    Me.optFWaistDarts1.Tag = "1"
    '
    'GroupControl10
    '
    Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl10.Appearance.Options.UseBackColor = True
    Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.GroupControl10.AppearanceCaption.Options.UseFont = True
    Me.GroupControl10.Controls.Add(Me.XtraScrollableControl12)
    Me.GroupControl10.Location = New System.Drawing.Point(269, 125)
    Me.GroupControl10.Name = "GroupControl10"
    Me.GroupControl10.Size = New System.Drawing.Size(167, 106)
    Me.GroupControl10.TabIndex = 35
    Me.GroupControl10.Text = "Back Torso Darts"
    '
    'XtraScrollableControl12
    '
    Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl12.Controls.Add(Me.optBTorsoDarts2)
    Me.XtraScrollableControl12.Controls.Add(Me.optBTorsoDarts1)
    Me.XtraScrollableControl12.Controls.Add(Me.optBTorsoDarts0)
    Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
    Me.XtraScrollableControl12.Size = New System.Drawing.Size(163, 81)
    Me.XtraScrollableControl12.TabIndex = 0
    '
    'optBTorsoDarts2
    '
    Me.optBTorsoDarts2.Location = New System.Drawing.Point(14, 54)
    Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
    Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
    Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
    Me.optBTorsoDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
    Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
    Me.optBTorsoDarts2.Size = New System.Drawing.Size(78, 19)
    Me.optBTorsoDarts2.TabIndex = 2
    Me.optBTorsoDarts2.TabStop = False
    Me.optBTorsoDarts2.Tag = "2"
  End Sub

End Class
