Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmDresses))
        cmbRaiseWaist.Enabled = False
        cmbRaiseWaist.Location = New Point(140, 242)
        cmbRaiseWaist.Name = "cmbRaiseWaist"
        cmbRaiseWaist.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        cmbRaiseWaist.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbRaiseWaist.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRaiseWaist.Properties.DropDownRows = 15
        cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRaiseWaist.Size = New Size(63, 22)
        cmbRaiseWaist.TabIndex = 40
        ' 
        ' LabelControl93
        ' 
        LabelControl93.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl93.Appearance.Options.UseFont = True
        LabelControl93.Location = New Point(17, 213)
        LabelControl93.Name = "LabelControl93"
        LabelControl93.Size = New Size(59, 16)
        LabelControl93.TabIndex = 39
        LabelControl93.Text = "Blousing:"
        ' 
        ' lblRaise
        ' 
        lblRaise.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblRaise.Appearance.Options.UseFont = True
        lblRaise.Location = New Point(16, 245)
        lblRaise.Name = "lblRaise"
        lblRaise.Size = New Size(104, 16)
        lblRaise.TabIndex = 38
        lblRaise.Text = "Raise Waistline:"
        ' 
        ' cmbShoulderLength
        ' 
        cmbShoulderLength.Location = New Point(139, 138)
        cmbShoulderLength.Name = "cmbShoulderLength"
        cmbShoulderLength.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        cmbShoulderLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderLength.Properties.DropDownRows = 15
        cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderLength.Size = New Size(63, 22)
        cmbShoulderLength.TabIndex = 33
        ' 
        ' cmbButton
        ' 
        cmbButton.Location = New Point(139, 295)
        cmbButton.Name = "cmbButton"
        cmbButton.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbButton.Properties.Appearance.Options.UseFont = True
        cmbButton.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbButton.Properties.DropDownRows = 15
        cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbButton.Size = New Size(63, 22)
        cmbButton.TabIndex = 31
        ' 
        ' cmbArmhole
        ' 
        cmbArmhole.Location = New Point(139, 59)
        cmbArmhole.Name = "cmbArmhole"
        cmbArmhole.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbArmhole.Properties.Appearance.Options.UseFont = True
        cmbArmhole.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbArmhole.Properties.DropDownRows = 15
        cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbArmhole.Size = New Size(63, 22)
        cmbArmhole.TabIndex = 31
        ' 
        ' LabelControl80
        ' 
        LabelControl80.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl80.Appearance.Options.UseFont = True
        LabelControl80.Location = New Point(17, 141)
        LabelControl80.Name = "LabelControl80"
        LabelControl80.Size = New Size(113, 16)
        LabelControl80.TabIndex = 27
        LabelControl80.Text = "Shoulder Length:"
        ' 
        ' LabelControl61
        ' 
        LabelControl61.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl61.Appearance.Options.UseFont = True
        LabelControl61.Location = New Point(16, 298)
        LabelControl61.Name = "LabelControl61"
        LabelControl61.Size = New Size(82, 16)
        LabelControl61.TabIndex = 25
        LabelControl61.Text = "Button Size:"
        ' 
        ' LabelControl82
        ' 
        LabelControl82.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl82.Appearance.Options.UseFont = True
        LabelControl82.Location = New Point(16, 62)
        LabelControl82.Name = "LabelControl82"
        LabelControl82.Size = New Size(102, 16)
        LabelControl82.TabIndex = 25
        LabelControl82.Text = "Armhole Depth:"
        ' 
        ' GroupControl42
        ' 
        GroupControl42.Appearance.BackColor = Color.White
        GroupControl42.Appearance.Options.UseBackColor = True
        GroupControl42.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl42.AppearanceCaption.Options.UseFont = True
        GroupControl42.Controls.Add(XtraScrollableControl41)
        GroupControl42.Location = New Point(19, 288)
        GroupControl42.Name = "GroupControl42"
        GroupControl42.Size = New Size(232, 147)
        GroupControl42.TabIndex = 11
        GroupControl42.Text = "Neckline Settings"
        ' 
        ' XtraScrollableControl41
        ' 
        XtraScrollableControl41.Appearance.BackColor = Color.White
        XtraScrollableControl41.Appearance.Options.UseBackColor = True
        XtraScrollableControl41.Controls.Add(cmbNeckPoint)
        XtraScrollableControl41.Controls.Add(cmbNeckWidth)
        XtraScrollableControl41.Controls.Add(cmbBNeckDepth)
        XtraScrollableControl41.Controls.Add(LabelControl57)
        XtraScrollableControl41.Controls.Add(LabelControl58)
        XtraScrollableControl41.Controls.Add(LabelControl59)
        XtraScrollableControl41.Controls.Add(LabelControl60)
        XtraScrollableControl41.Controls.Add(cmbFNeckDepth)
        XtraScrollableControl41.Dock = DockStyle.Fill
        XtraScrollableControl41.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraScrollableControl41.Location = New Point(2, 23)
        XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl41.Name = "XtraScrollableControl41"
        XtraScrollableControl41.Size = New Size(228, 122)
        XtraScrollableControl41.TabIndex = 0
        ' 
        ' cmbNeckPoint
        ' 
        cmbNeckPoint.Location = New Point(146, 83)
        cmbNeckPoint.Name = "cmbNeckPoint"
        cmbNeckPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        cmbNeckPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckPoint.Properties.DropDownRows = 15
        cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckPoint.Size = New Size(63, 22)
        cmbNeckPoint.TabIndex = 32
        ' 
        ' cmbNeckWidth
        ' 
        cmbNeckWidth.Location = New Point(146, 57)
        cmbNeckWidth.Name = "cmbNeckWidth"
        cmbNeckWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        cmbNeckWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNeckWidth.Properties.DropDownRows = 15
        cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNeckWidth.Size = New Size(63, 22)
        cmbNeckWidth.TabIndex = 31
        ' 
        ' cmbBNeckDepth
        ' 
        cmbBNeckDepth.Location = New Point(146, 32)
        cmbBNeckDepth.Name = "cmbBNeckDepth"
        cmbBNeckDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbBNeckDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBNeckDepth.Properties.DropDownRows = 15
        cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBNeckDepth.Size = New Size(63, 22)
        cmbBNeckDepth.TabIndex = 30
        ' 
        ' LabelControl57
        ' 
        LabelControl57.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl57.Appearance.Options.UseFont = True
        LabelControl57.Location = New Point(16, 86)
        LabelControl57.Name = "LabelControl57"
        LabelControl57.Size = New Size(76, 16)
        LabelControl57.TabIndex = 26
        LabelControl57.Text = "Neck Point:"
        ' 
        ' LabelControl58
        ' 
        LabelControl58.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl58.Appearance.Options.UseFont = True
        LabelControl58.Location = New Point(16, 60)
        LabelControl58.Name = "LabelControl58"
        LabelControl58.Size = New Size(81, 16)
        LabelControl58.TabIndex = 25
        LabelControl58.Text = "Neck Width:"
        ' 
        ' LabelControl59
        ' 
        LabelControl59.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl59.Appearance.Options.UseFont = True
        LabelControl59.Location = New Point(15, 35)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New Size(118, 16)
        LabelControl59.TabIndex = 24
        LabelControl59.Text = "Back Neck Depth:"
        ' 
        ' LabelControl60
        ' 
        LabelControl60.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New Point(15, 9)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New Size(122, 16)
        LabelControl60.TabIndex = 23
        LabelControl60.Text = "Front Neck Depth:"
        ' 
        ' cmbFNeckDepth
        ' 
        cmbFNeckDepth.EditValue = ""
        cmbFNeckDepth.Location = New Point(146, 6)
        cmbFNeckDepth.Name = "cmbFNeckDepth"
        cmbFNeckDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        cmbFNeckDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFNeckDepth.Properties.DropDownRows = 15
        cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFNeckDepth.Size = New Size(63, 22)
        cmbFNeckDepth.TabIndex = 22
        ' 
        ' ToolTipController1
        ' 
        ToolTipController1.Appearance.Font = New Font("Verdana", 11.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ToolTipController1.Appearance.Options.UseFont = True
        ToolTipController1.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.RightCenter
        ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Windows7
        ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        ' 
        ' XtraScrollableControl2
        ' 
        XtraScrollableControl2.Controls.Add(tabPatterns)
        XtraScrollableControl2.Controls.Add(tabAll)
        XtraScrollableControl2.Dock = DockStyle.Fill
        XtraScrollableControl2.Location = New Point(0, 49)
        XtraScrollableControl2.Name = "XtraScrollableControl2"
        XtraScrollableControl2.Size = New Size(1545, 787)
        XtraScrollableControl2.TabIndex = 5
        ' 
        ' frmDresses
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        Appearance.Options.UseFont = True
        AutoScaleMode = AutoScaleMode.None
        ClientSize = New Size(1545, 836)
        ControlBox = False
        Controls.Add(XtraScrollableControl2)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        IconOptions.Icon = CType(resources.GetObject("frmDresses.IconOptions.Icon"), System.Drawing.Icon)
        MinimizeBox = False
        Name = "frmDresses"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dresses"
        WindowState = FormWindowState.Maximized
        CType(tabPatterns, ComponentModel.ISupportInitialize).EndInit()
        tabPatterns.ResumeLayout(False)
        tabPatt.ResumeLayout(False)
        TableLayoutPanel2.ResumeLayout(False)
        CType(PanelControl1, ComponentModel.ISupportInitialize).EndInit()
        PanelControl1.ResumeLayout(False)
        CType(PanelControl2, ComponentModel.ISupportInitialize).EndInit()
        PanelControl2.ResumeLayout(False)
        CType(PanelControl3, ComponentModel.ISupportInitialize).EndInit()
        PanelControl3.ResumeLayout(False)
        tabSummary.ResumeLayout(False)
        CType(barTools, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCalcEdit1, ComponentModel.ISupportInitialize).EndInit()
        tabDefaults.ResumeLayout(False)
        tabDimensions.ResumeLayout(False)
        CType(tabAll, ComponentModel.ISupportInitialize).EndInit()
        tabAll.ResumeLayout(False)
        tabStyle.ResumeLayout(False)
        CType(GroupControl31, ComponentModel.ISupportInitialize).EndInit()
        GroupControl31.ResumeLayout(False)
        CType(lstFNeckStyles, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl29, ComponentModel.ISupportInitialize).EndInit()
        GroupControl29.ResumeLayout(False)
        CType(lstMainStyles, ComponentModel.ISupportInitialize).EndInit()
        CType(grpYokes, ComponentModel.ISupportInitialize).EndInit()
        grpYokes.ResumeLayout(False)
        XtraScrollableControl7.ResumeLayout(False)
        CType(optYokeSeam5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeSeam4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeSeam2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeSeam1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeStyle3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeStyle2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeStyle1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkBYoke.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeStyle4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkFYoke.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpBNeck, ComponentModel.ISupportInitialize).EndInit()
        grpBNeck.ResumeLayout(False)
        scrollBNeck.ResumeLayout(False)
        CType(optBNeck14.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBNeck1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSideseam, ComponentModel.ISupportInitialize).EndInit()
        grpSideseam.ResumeLayout(False)
        XtraScrollableControl44.ResumeLayout(False)
        CType(optWaistFit3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWaistFit1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl18, ComponentModel.ISupportInitialize).EndInit()
        GroupControl18.ResumeLayout(False)
        XtraScrollableControl33.ResumeLayout(False)
        CType(optBClosure0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl9, ComponentModel.ISupportInitialize).EndInit()
        GroupControl9.ResumeLayout(False)
        XtraScrollableControl55.ResumeLayout(False)
        CType(optBodLength0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBodLength3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBodLength4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBodLength1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpUClosure, ComponentModel.ISupportInitialize).EndInit()
        grpUClosure.ResumeLayout(False)
        XtraScrollableControl5.ResumeLayout(False)
        CType(optClosure8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl26, ComponentModel.ISupportInitialize).EndInit()
        GroupControl26.ResumeLayout(False)
        XtraScrollableControl68.ResumeLayout(False)
        CType(optBWaistStyle3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBWaistStyle1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl25, ComponentModel.ISupportInitialize).EndInit()
        GroupControl25.ResumeLayout(False)
        XtraScrollableControl67.ResumeLayout(False)
        CType(optFWaistStyle3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFWaistStyle1.Properties, ComponentModel.ISupportInitialize).EndInit()
        tabDarts.ResumeLayout(False)
        CType(GroupControl7, ComponentModel.ISupportInitialize).EndInit()
        GroupControl7.ResumeLayout(False)
        XtraScrollableControl34.ResumeLayout(False)
        XtraScrollableControl34.PerformLayout()
        CType(cmbBTorsoDartPos.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFTorsoDartPos.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl36, ComponentModel.ISupportInitialize).EndInit()
        GroupControl36.ResumeLayout(False)
        XtraScrollableControl35.ResumeLayout(False)
        XtraScrollableControl35.PerformLayout()
        CType(cmbBLDartLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBUDartLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFLDartLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFUDartLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl37, ComponentModel.ISupportInitialize).EndInit()
        GroupControl37.ResumeLayout(False)
        XtraScrollableControl36.ResumeLayout(False)
        XtraScrollableControl36.PerformLayout()
        CType(cmbShoulderDartPos.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpUBDarts, ComponentModel.ISupportInitialize).EndInit()
        grpUBDarts.ResumeLayout(False)
        XtraScrollableControl9.ResumeLayout(False)
        CType(optBDarts2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl16, ComponentModel.ISupportInitialize).EndInit()
        GroupControl16.ResumeLayout(False)
        XtraScrollableControl3.ResumeLayout(False)
        CType(chkBWaistPleats.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkFWaistPleats.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpUFDarts, ComponentModel.ISupportInitialize).EndInit()
        grpUFDarts.ResumeLayout(False)
        CType(optFDarts15.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraScrollableControl8.ResumeLayout(False)
        CType(optFDarts2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFDarts14.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl17, ComponentModel.ISupportInitialize).EndInit()
        GroupControl17.ResumeLayout(False)
        XtraScrollableControl16.ResumeLayout(False)
        CType(optBTorsoDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBTorsoDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl19, ComponentModel.ISupportInitialize).EndInit()
        GroupControl19.ResumeLayout(False)
        XtraScrollableControl15.ResumeLayout(False)
        CType(optFTorsoDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFTorsoDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        tabSleeve.ResumeLayout(False)
        CType(GroupControl34, ComponentModel.ISupportInitialize).EndInit()
        GroupControl34.ResumeLayout(False)
        CType(lstSleeveCuffs, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl32, ComponentModel.ISupportInitialize).EndInit()
        GroupControl32.ResumeLayout(False)
        CType(lstSleeveStyles, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvCap, ComponentModel.ISupportInitialize).EndInit()
        grpSlvCap.ResumeLayout(False)
        XtraScrollableControl25.ResumeLayout(False)
        XtraScrollableControl25.PerformLayout()
        CType(cmbSleeveGathers.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCapHeight.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvPlacket, ComponentModel.ISupportInitialize).EndInit()
        grpSlvPlacket.ResumeLayout(False)
        XtraScrollableControl23.ResumeLayout(False)
        CType(optPlacket3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvGodet, ComponentModel.ISupportInitialize).EndInit()
        grpSlvGodet.ResumeLayout(False)
        XtraScrollableControl21.ResumeLayout(False)
        CType(optSleeveGodet3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveGodet2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveGodet1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvLength, ComponentModel.ISupportInitialize).EndInit()
        grpSlvLength.ResumeLayout(False)
        XtraScrollableControl19.ResumeLayout(False)
        CType(chkDetachable.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvHemShape, ComponentModel.ISupportInitialize).EndInit()
        grpSlvHemShape.ResumeLayout(False)
        XtraScrollableControl18.ResumeLayout(False)
        CType(optSleeveHemShape7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvUnderarm, ComponentModel.ISupportInitialize).EndInit()
        grpSlvUnderarm.ResumeLayout(False)
        XtraScrollableControl14.ResumeLayout(False)
        CType(chkSleeveGusset.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvSettings, ComponentModel.ISupportInitialize).EndInit()
        grpSlvSettings.ResumeLayout(False)
        XtraScrollableControl24.ResumeLayout(False)
        XtraScrollableControl24.PerformLayout()
        CType(cmbSleevePleatWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveFlare.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveElbow.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveElbowDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveHemWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveHemCir.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCuffWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCuffLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        tabCollar.ResumeLayout(False)
        CType(GroupControl35, ComponentModel.ISupportInitialize).EndInit()
        GroupControl35.ResumeLayout(False)
        CType(lstCollarStyles, ComponentModel.ISupportInitialize).EndInit()
        CType(grpCollarStyle, ComponentModel.ISupportInitialize).EndInit()
        grpCollarStyle.ResumeLayout(False)
        XtraScrollableControl31.ResumeLayout(False)
        XtraScrollableControl31.PerformLayout()
        CType(cmbCollarBandHeight.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPeakDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbNotchPoint.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLapelAngle.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollarBandWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLapelWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkCollarBand.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbNotchAngle.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbNotchDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollar.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollarSpread.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollarPoints.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbNotchWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl11, ComponentModel.ISupportInitialize).EndInit()
        GroupControl11.ResumeLayout(False)
        XtraScrollableControl6.ResumeLayout(False)
        CType(optLapelShape2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLapelShape1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl24, ComponentModel.ISupportInitialize).EndInit()
        GroupControl24.ResumeLayout(False)
        XtraScrollableControl53.ResumeLayout(False)
        CType(optLapel3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLapel2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLapel1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl28, ComponentModel.ISupportInitialize).EndInit()
        GroupControl28.ResumeLayout(False)
        XtraScrollableControl10.ResumeLayout(False)
        CType(optCollarLine1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCollarLine3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCollarLine2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpCollarRoll, ComponentModel.ISupportInitialize).EndInit()
        grpCollarRoll.ResumeLayout(False)
        XtraScrollableControl29.ResumeLayout(False)
        CType(optRollType4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optRollType3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optRollType2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optRollType1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpCollarShawlNotch, ComponentModel.ISupportInitialize).EndInit()
        grpCollarShawlNotch.ResumeLayout(False)
        XtraScrollableControl26.ResumeLayout(False)
        CType(optShawlNotchType3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optShawlNotchType2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optShawlNotchType1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(grpCollarNotch, ComponentModel.ISupportInitialize).EndInit()
        grpCollarNotch.ResumeLayout(False)
        XtraScrollableControl27.ResumeLayout(False)
        CType(optNotchType2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optNotchType1.Properties, ComponentModel.ISupportInitialize).EndInit()
        tabPocket.ResumeLayout(False)
        CType(GroupControl1, ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        XtraScrollableControl61.ResumeLayout(False)
        XtraScrollableControl61.PerformLayout()
        CType(cmbPktWidth1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl33, ComponentModel.ISupportInitialize).EndInit()
        GroupControl33.ResumeLayout(False)
        XtraScrollableControl32.ResumeLayout(False)
        XtraScrollableControl32.PerformLayout()
        CType(optLPocket9.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket8.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket7.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket10.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLPocketHeight.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktBag.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktOpen.Properties, ComponentModel.ISupportInitialize).EndInit()
        tabSkirt.ResumeLayout(False)
        CType(GroupControl23, ComponentModel.ISupportInitialize).EndInit()
        GroupControl23.ResumeLayout(False)
        XtraScrollableControl1.ResumeLayout(False)
        CType(optCircle4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCircle3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCircle2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optCircle1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl45, ComponentModel.ISupportInitialize).EndInit()
        GroupControl45.ResumeLayout(False)
        CType(lstSkirtStyles, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl2, ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        XtraScrollableControl11.ResumeLayout(False)
        CType(chkFKickPleat.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(chkBKickPleat.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl21, ComponentModel.ISupportInitialize).EndInit()
        GroupControl21.ResumeLayout(False)
        XtraScrollableControl64.ResumeLayout(False)
        CType(optFlounce5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFlounce4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFlounce3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFlounce2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFlounce1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl8, ComponentModel.ISupportInitialize).EndInit()
        GroupControl8.ResumeLayout(False)
        XtraScrollableControl54.ResumeLayout(False)
        XtraScrollableControl54.PerformLayout()
        CType(cmbKickPleat.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbHipDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLYokeDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSkirtGathers.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbNumPleats.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFlare.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPleatWidth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSkirtLength.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFlareDepth.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCfExtension.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCbExtension.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl20, ComponentModel.ISupportInitialize).EndInit()
        GroupControl20.ResumeLayout(False)
        XtraScrollableControl63.ResumeLayout(False)
        CType(optWrapShape6.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWrapShape5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWrapShape4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWrapShape3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWrapShape2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optWrapShape1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl10, ComponentModel.ISupportInitialize).EndInit()
        GroupControl10.ResumeLayout(False)
        XtraScrollableControl13.ResumeLayout(False)
        CType(optBWaistDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optBWaistDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl15, ComponentModel.ISupportInitialize).EndInit()
        GroupControl15.ResumeLayout(False)
        XtraScrollableControl56.ResumeLayout(False)
        CType(optFWaistDarts0.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optFWaistDarts1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl5, ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        XtraScrollableControl49.ResumeLayout(False)
        CType(optTiers3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optTiers2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(optTiers1.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl4, ComponentModel.ISupportInitialize).EndInit()
        GroupControl4.ResumeLayout(False)
    End Sub

End Class
