Partial Class frmFoundation
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoundation))
        XtraScrollableControl42.Controls.Add(LabelControl67)
        XtraScrollableControl42.Controls.Add(cmbSeams)
        XtraScrollableControl42.Dock = DockStyle.Fill
        XtraScrollableControl42.Location = New Point(2, 23)
        XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl42.Name = "XtraScrollableControl42"
        XtraScrollableControl42.Size = New Size(224, 59)
        XtraScrollableControl42.TabIndex = 0
        LabelControl67.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl67.Appearance.Options.UseFont = True
        LabelControl67.Location = New Point(9, 17)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New Size(49, 16)
        LabelControl67.TabIndex = 23
        LabelControl67.Text = "Seams:"
        cmbSeams.Location = New Point(151, 15)
        cmbSeams.Name = "cmbSeams"
        cmbSeams.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbSeams.Properties.Appearance.Options.UseFont = True
        cmbSeams.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSeams.Properties.DropDownRows = 15
        cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSeams.Size = New Size(63, 22)
        cmbSeams.TabIndex = 22
        GroupControl46.Appearance.BackColor = Color.White
        GroupControl46.Appearance.Options.UseBackColor = True
        GroupControl46.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl46.AppearanceCaption.Options.UseFont = True
        GroupControl46.Controls.Add(XtraScrollableControl45)
        GroupControl46.Location = New Point(274, 19)
        GroupControl46.Name = "GroupControl46"
        GroupControl46.Size = New Size(279, 444)
        GroupControl46.TabIndex = 11
        GroupControl46.Text = "Settings"
        XtraScrollableControl45.Appearance.BackColor = Color.White
        XtraScrollableControl45.Appearance.Options.UseBackColor = True
        XtraScrollableControl45.Controls.Add(cmbCrotchWidth)
        XtraScrollableControl45.Controls.Add(LabelControl43)
        XtraScrollableControl45.Controls.Add(LabelControl4)
        XtraScrollableControl45.Controls.Add(LabelControl71)
        XtraScrollableControl45.Controls.Add(cmbDartOverride)
        XtraScrollableControl45.Controls.Add(LabelControl40)
        XtraScrollableControl45.Controls.Add(LabelControl64)
        XtraScrollableControl45.Controls.Add(cmbCfWidth)
        XtraScrollableControl45.Controls.Add(cmbFStrapOffset)
        XtraScrollableControl45.Controls.Add(LabelControl63)
        XtraScrollableControl45.Controls.Add(cmbBraBand)
        XtraScrollableControl45.Controls.Add(cmbStrapWidth)
        XtraScrollableControl45.Controls.Add(cmbUnderarmHeight)
        XtraScrollableControl45.Controls.Add(cmbCbHeight)
        XtraScrollableControl45.Controls.Add(cmbBStrapOffset)
        XtraScrollableControl45.Controls.Add(cmbCfHeight)
        XtraScrollableControl45.Controls.Add(LabelControl78)
        XtraScrollableControl45.Controls.Add(LabelControl79)
        XtraScrollableControl45.Controls.Add(LabelControl80)
        XtraScrollableControl45.Controls.Add(LabelControl81)
        XtraScrollableControl45.Controls.Add(LabelControl42)
        XtraScrollableControl45.Controls.Add(LabelControl82)
        XtraScrollableControl45.Controls.Add(LabelControl83)
        XtraScrollableControl45.Controls.Add(LabelControl84)
        XtraScrollableControl45.Controls.Add(cmbBraHeight)
        XtraScrollableControl45.Dock = DockStyle.Fill
        XtraScrollableControl45.Location = New Point(2, 23)
        XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl45.Name = "XtraScrollableControl45"
        XtraScrollableControl45.Size = New Size(275, 419)
        XtraScrollableControl45.TabIndex = 0
        cmbCrotchWidth.Enabled = False
        cmbCrotchWidth.Location = New Point(194, 375)
        cmbCrotchWidth.Name = "cmbCrotchWidth"
        cmbCrotchWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        cmbCrotchWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCrotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchWidth.Properties.DropDownRows = 15
        cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCrotchWidth.Size = New Size(63, 22)
        cmbCrotchWidth.TabIndex = 143
        LabelControl43.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.Location = New Point(18, 378)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New Size(93, 16)
        LabelControl43.TabIndex = 142
        LabelControl43.Text = "Crotch Width:"
        LabelControl4.Appearance.BackColor = Color.Gainsboro
        LabelControl4.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl4.Appearance.Options.UseBackColor = True
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl4.Location = New Point(30, 330)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New Size(220, 2)
        LabelControl4.TabIndex = 110
        LabelControl71.Appearance.BackColor = Color.Gainsboro
        LabelControl71.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl71.Appearance.Options.UseBackColor = True
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl71.Location = New Point(30, 217)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New Size(220, 2)
        LabelControl71.TabIndex = 110
        cmbDartOverride.Location = New Point(193, 349)
        cmbDartOverride.Name = "cmbDartOverride"
        cmbDartOverride.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbDartOverride.Properties.Appearance.Options.UseFont = True
        cmbDartOverride.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbDartOverride.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartOverride.Properties.DropDownRows = 15
        cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartOverride.Size = New Size(63, 22)
        cmbDartOverride.TabIndex = 128
        LabelControl40.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl40.Appearance.Options.UseFont = True
        LabelControl40.Location = New Point(19, 352)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New Size(94, 16)
        LabelControl40.TabIndex = 127
        LabelControl40.Text = "Dart Override:"
        LabelControl64.Appearance.BackColor = Color.Gainsboro
        LabelControl64.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl64.Appearance.Options.UseBackColor = True
        LabelControl64.Appearance.Options.UseFont = True
        LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl64.Location = New Point(30, 81)
        LabelControl64.Name = "LabelControl64"
        LabelControl64.Size = New Size(220, 2)
        LabelControl64.TabIndex = 109
        cmbCfWidth.Location = New Point(193, 128)
        cmbCfWidth.Name = "cmbCfWidth"
        cmbCfWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCfWidth.Properties.Appearance.Options.UseFont = True
        cmbCfWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCfWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfWidth.Properties.DropDownRows = 15
        cmbCfWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfWidth.Size = New Size(63, 22)
        cmbCfWidth.TabIndex = 37
        cmbFStrapOffset.Location = New Point(193, 263)
        cmbFStrapOffset.Name = "cmbFStrapOffset"
        cmbFStrapOffset.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbFStrapOffset.Properties.Appearance.Options.UseFont = True
        cmbFStrapOffset.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbFStrapOffset.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFStrapOffset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFStrapOffset.Properties.DropDownRows = 15
        cmbFStrapOffset.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFStrapOffset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFStrapOffset.Size = New Size(63, 22)
        cmbFStrapOffset.TabIndex = 35
        LabelControl63.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl63.Appearance.Options.UseFont = True
        LabelControl63.Location = New Point(18, 131)
        LabelControl63.Name = "LabelControl63"
        LabelControl63.Size = New Size(159, 16)
        LabelControl63.TabIndex = 36
        LabelControl63.Text = "Bra Center Piece Width:"
        cmbBraBand.Location = New Point(193, 180)
        cmbBraBand.Name = "cmbBraBand"
        cmbBraBand.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBraBand.Properties.Appearance.Options.UseFont = True
        cmbBraBand.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbBraBand.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBraBand.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBraBand.Properties.DropDownRows = 15
        cmbBraBand.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBraBand.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBraBand.Size = New Size(63, 22)
        cmbBraBand.TabIndex = 34
        cmbStrapWidth.Location = New Point(193, 237)
        cmbStrapWidth.Name = "cmbStrapWidth"
        cmbStrapWidth.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbStrapWidth.Properties.Appearance.Options.UseFont = True
        cmbStrapWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbStrapWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbStrapWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbStrapWidth.Properties.DropDownRows = 15
        cmbStrapWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbStrapWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbStrapWidth.Size = New Size(63, 22)
        cmbStrapWidth.TabIndex = 33
        cmbUnderarmHeight.Location = New Point(194, 41)
        cmbUnderarmHeight.Name = "cmbUnderarmHeight"
        cmbUnderarmHeight.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbUnderarmHeight.Properties.Appearance.Options.UseFont = True
        cmbUnderarmHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbUnderarmHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbUnderarmHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbUnderarmHeight.Properties.DropDownRows = 15
        cmbUnderarmHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbUnderarmHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbUnderarmHeight.Size = New Size(63, 22)
        cmbUnderarmHeight.TabIndex = 32
        cmbCbHeight.Location = New Point(193, 154)
        cmbCbHeight.Name = "cmbCbHeight"
        cmbCbHeight.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCbHeight.Properties.Appearance.Options.UseFont = True
        cmbCbHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCbHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbHeight.Properties.DropDownRows = 15
        cmbCbHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbHeight.Size = New Size(63, 22)
        cmbCbHeight.TabIndex = 31
        cmbBStrapOffset.Location = New Point(193, 289)
        cmbBStrapOffset.Name = "cmbBStrapOffset"
        cmbBStrapOffset.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBStrapOffset.Properties.Appearance.Options.UseFont = True
        cmbBStrapOffset.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbBStrapOffset.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBStrapOffset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBStrapOffset.Properties.DropDownRows = 15
        cmbBStrapOffset.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBStrapOffset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBStrapOffset.Size = New Size(63, 22)
        cmbBStrapOffset.TabIndex = 30
        cmbCfHeight.Location = New Point(194, 102)
        cmbCfHeight.Name = "cmbCfHeight"
        cmbCfHeight.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCfHeight.Properties.Appearance.Options.UseFont = True
        cmbCfHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCfHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfHeight.Properties.DropDownRows = 15
        cmbCfHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfHeight.Size = New Size(63, 22)
        cmbCfHeight.TabIndex = 30
        LabelControl78.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl78.Appearance.Options.UseFont = True
        LabelControl78.Location = New Point(19, 266)
        LabelControl78.Name = "LabelControl78"
        LabelControl78.Size = New Size(128, 16)
        LabelControl78.TabIndex = 29
        LabelControl78.Text = "Front Strap Offset:"
        LabelControl79.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New Point(19, 183)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New Size(151, 16)
        LabelControl79.TabIndex = 28
        LabelControl79.Text = "Bra Lower Band Width:"
        LabelControl80.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl80.Appearance.Options.UseFont = True
        LabelControl80.Location = New Point(19, 240)
        LabelControl80.Name = "LabelControl80"
        LabelControl80.Size = New Size(111, 16)
        LabelControl80.TabIndex = 27
        LabelControl80.Text = "Bra Strap Width:"
        LabelControl81.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl81.Appearance.Options.UseFont = True
        LabelControl81.Location = New Point(20, 44)
        LabelControl81.Name = "LabelControl81"
        LabelControl81.Size = New Size(141, 16)
        LabelControl81.TabIndex = 26
        LabelControl81.Text = "Bra Underarm Height:"
        LabelControl42.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New Point(18, 292)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New Size(124, 16)
        LabelControl42.TabIndex = 24
        LabelControl42.Text = "Back Strap Offset:"
        LabelControl82.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl82.Appearance.Options.UseFont = True
        LabelControl82.Location = New Point(19, 157)
        LabelControl82.Name = "LabelControl82"
        LabelControl82.Size = New Size(159, 16)
        LabelControl82.TabIndex = 25
        LabelControl82.Text = "Bra Center Back Height:"
        LabelControl83.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.Location = New Point(19, 105)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New Size(163, 16)
        LabelControl83.TabIndex = 24
        LabelControl83.Text = "Bra Center Piece Height:"
        LabelControl84.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl84.Appearance.Options.UseFont = True
        LabelControl84.Location = New Point(18, 18)
        LabelControl84.Name = "LabelControl84"
        LabelControl84.Size = New Size(147, 16)
        LabelControl84.TabIndex = 23
        LabelControl84.Text = "Bra Upper Cup Height:"
        cmbBraHeight.Location = New Point(193, 15)
        cmbBraHeight.Name = "cmbBraHeight"
        cmbBraHeight.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBraHeight.Properties.Appearance.Options.UseFont = True
        cmbBraHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbBraHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBraHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBraHeight.Properties.DropDownRows = 15
        cmbBraHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBraHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBraHeight.Size = New Size(63, 22)
        cmbBraHeight.TabIndex = 22
        ToolTipController1.Appearance.Font = New Font("Verdana", 14.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ToolTipController1.Appearance.Options.UseFont = True
        ToolTipController1.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.RightTop
        ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Windows7
        ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.Standard
        XtraScrollableControl2.Controls.Add(tabAll)
        XtraScrollableControl2.Controls.Add(tabPatterns)
        XtraScrollableControl2.Dock = DockStyle.Fill
        XtraScrollableControl2.Location = New Point(0, 49)
        XtraScrollableControl2.Name = "XtraScrollableControl2"
        XtraScrollableControl2.Size = New Size(1480, 787)
        XtraScrollableControl2.TabIndex = 5
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        Appearance.Options.UseFont = True
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(1480, 836)
        ControlBox = False
        Controls.Add(XtraScrollableControl2)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        IconOptions.Icon = CType(resources.GetObject("frmFoundation.IconOptions.Icon"), Icon)
        MinimizeBox = False
        Name = "frmFoundation"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Foundation"
        WindowState = FormWindowState.Maximized
        CType(tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        tabPatterns.ResumeLayout(False)
        tabPatt.ResumeLayout(False)
        TableLayoutPanel2.ResumeLayout(False)
        CType(PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl1.ResumeLayout(False)
        CType(PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl2.ResumeLayout(False)
        CType(PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        PanelControl3.ResumeLayout(False)
        tabSummary.ResumeLayout(False)
        CType(barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        tabDefaults.ResumeLayout(False)
        tabDimensions.ResumeLayout(False)
        CType(tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        tabAll.ResumeLayout(False)
        tabStyle.ResumeLayout(False)
        CType(GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl25.ResumeLayout(False)
        CType(lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLeotardLegStyle6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLeotardLegStyle5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl16.ResumeLayout(False)
        XtraScrollableControl15.ResumeLayout(False)
        CType(optLeotardLegStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(chkCrotchPanel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLeotardLegStyle4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLeotardLegStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLeotardLegStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraBack20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        XtraScrollableControl9.ResumeLayout(False)
        CType(optBraStyleline1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraStyleline2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraStyleline3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl12.ResumeLayout(False)
        XtraScrollableControl52.ResumeLayout(False)
        CType(optBraBack2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraBack1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl10.ResumeLayout(False)
        XtraScrollableControl10.ResumeLayout(False)
        CType(optBraSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl9.ResumeLayout(False)
        XtraScrollableControl3.ResumeLayout(False)
        CType(optNumCupSeams2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optNumCupSeams1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl6.ResumeLayout(False)
        XtraScrollableControl7.ResumeLayout(False)
        CType(optBraShape0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBraShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpBNeck, System.ComponentModel.ISupportInitialize).EndInit()
        grpBNeck.ResumeLayout(False)
        XtraScrollableControl4.ResumeLayout(False)
        CType(optLowerBraBand2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLowerBraBand1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl8.ResumeLayout(False)
        XtraScrollableControl54.ResumeLayout(False)
        CType(optUpperCup3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUpperCup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUpperCup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        grpUClosure.ResumeLayout(False)
        XtraScrollableControl5.ResumeLayout(False)
        CType(optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpPleats, System.ComponentModel.ISupportInitialize).EndInit()
        grpPleats.ResumeLayout(False)
        XtraScrollableControl11.ResumeLayout(False)
        CType(chkNursing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(chkMastectomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSideseam, System.ComponentModel.ISupportInitialize).EndInit()
        grpSideseam.ResumeLayout(False)
        XtraScrollableControl6.ResumeLayout(False)
        CType(optStrapStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optStrapStyle0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optStrapStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabSettings.ResumeLayout(False)
        CType(GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl14.ResumeLayout(False)
        XtraScrollableControl19.ResumeLayout(False)
        XtraScrollableControl19.PerformLayout()
        CType(cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCfWaistDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCbWaistDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        XtraScrollableControl12.ResumeLayout(False)
        CType(cmbStretchType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl36.ResumeLayout(False)
        XtraScrollableControl35.ResumeLayout(False)
        XtraScrollableControl35.PerformLayout()
        CType(cmbBraStretch3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraStretch2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraStretch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraStretch0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraStretch4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl43, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl43.ResumeLayout(False)
        XtraScrollableControl42.ResumeLayout(False)
        XtraScrollableControl42.PerformLayout()
        CType(cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl46, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl46.ResumeLayout(False)
        XtraScrollableControl45.ResumeLayout(False)
        XtraScrollableControl45.PerformLayout()
        CType(cmbCrotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCfWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFStrapOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraBand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbStrapWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbUnderarmHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCbHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBStrapOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCfHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBraHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraScrollableControl2.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
