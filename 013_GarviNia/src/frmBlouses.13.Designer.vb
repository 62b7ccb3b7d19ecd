Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        optClosure6.Size = New System.Drawing.Size(105, 20)
        optClosure6.TabIndex = 3
        optClosure6.TabStop = False
        optClosure6.Tag = "6"
        optClosure6.Visible = False
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(450, 66)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(80, 19)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 125
        picFront.TabStop = False
        picFront.Visible = False
        optClosure4.Location = New System.Drawing.Point(130, 245)
        optClosure4.Name = "optClosure4"
        optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure4.Properties.Appearance.Options.UseFont = True
        optClosure4.Properties.Caption = "Back Zipper"
        optClosure4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure4.Properties.RadioGroupIndex = 1
        optClosure4.Size = New System.Drawing.Size(105, 20)
        optClosure4.TabIndex = 7
        optClosure4.TabStop = False
        optClosure4.Tag = "4"
        optClosure4.Visible = False
        chkSleeveCasing.Enabled = False
        chkSleeveCasing.Location = New System.Drawing.Point(570, 147)
        chkSleeveCasing.Name = "chkSleeveCasing"
        chkSleeveCasing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSleeveCasing.Properties.Appearance.Options.UseFont = True
        chkSleeveCasing.Properties.Caption = "Casing"
        chkSleeveCasing.Size = New System.Drawing.Size(101, 20)
        chkSleeveCasing.TabIndex = 12
        chkSleeveCasing.Visible = False
        picStylePicFront.Location = New System.Drawing.Point(538, 66)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(77, 22)
        picStylePicFront.TabIndex = 123
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        picStylePicBack.Location = New System.Drawing.Point(538, 91)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(77, 19)
        picStylePicBack.TabIndex = 124
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        optFDarts14.Location = New System.Drawing.Point(397, 401)
        optFDarts14.Name = "optFDarts14"
        optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts14.Properties.Appearance.Options.UseFont = True
        optFDarts14.Properties.Caption = "Asymmetric"
        optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFDarts14.Properties.RadioGroupIndex = 1
        optFDarts14.Size = New System.Drawing.Size(105, 20)
        optFDarts14.TabIndex = 17
        optFDarts14.TabStop = False
        optFDarts14.Tag = "14"
        optFDarts14.Visible = False
        optWaistFit3.Location = New System.Drawing.Point(388, 157)
        optWaistFit3.Name = "optWaistFit3"
        optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit3.Properties.Appearance.Options.UseFont = True
        optWaistFit3.Properties.Caption = "Semi-Fitted"
        optWaistFit3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optWaistFit3.Properties.RadioGroupIndex = 1
        optWaistFit3.Size = New System.Drawing.Size(108, 20)
        optWaistFit3.TabIndex = 1
        optWaistFit3.TabStop = False
        optWaistFit3.Tag = "3"
        optWaistFit3.Visible = False
        GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        GroupControl3.Appearance.Options.UseBackColor = True
        GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl3.AppearanceCaption.Options.UseFont = True
        GroupControl3.Controls.Add(XtraScrollableControl55)
        GroupControl3.Location = New System.Drawing.Point(325, 182)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New System.Drawing.Size(131, 86)
        GroupControl3.TabIndex = 31
        GroupControl3.Text = "Pleats"
        GroupControl3.Visible = False
        XtraScrollableControl55.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl55.Appearance.Options.UseBackColor = True
        XtraScrollableControl55.Controls.Add(chkBKickPleat)
        XtraScrollableControl55.Controls.Add(chkFKickPleat)
        XtraScrollableControl55.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl55.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl55.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl55.Name = "XtraScrollableControl55"
        XtraScrollableControl55.Size = New System.Drawing.Size(127, 61)
        XtraScrollableControl55.TabIndex = 0
        chkBKickPleat.Enabled = False
        chkBKickPleat.Location = New System.Drawing.Point(8, 28)
        chkBKickPleat.Name = "chkBKickPleat"
        chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBKickPleat.Properties.Appearance.Options.UseFont = True
        chkBKickPleat.Properties.Caption = "Back Kick Pleat"
        chkBKickPleat.Size = New System.Drawing.Size(110, 20)
        chkBKickPleat.TabIndex = 3
        chkFKickPleat.Enabled = False
        chkFKickPleat.Location = New System.Drawing.Point(8, 7)
        chkFKickPleat.Name = "chkFKickPleat"
        chkFKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkFKickPleat.Properties.Appearance.Options.UseFont = True
        chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        chkFKickPleat.Size = New System.Drawing.Size(110, 20)
        chkFKickPleat.TabIndex = 2
        cmbFDartPosition.Enabled = False
        cmbFDartPosition.Location = New System.Drawing.Point(467, 305)
        cmbFDartPosition.Name = "cmbFDartPosition"
        cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbFDartPosition.TabIndex = 56
        cmbFDartPosition.Visible = False
        cmbBDartPosition.Enabled = False
        cmbBDartPosition.Location = New System.Drawing.Point(467, 329)
        cmbBDartPosition.Name = "cmbBDartPosition"
        cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbBDartPosition.TabIndex = 37
        cmbBDartPosition.Visible = False
        LabelControl106.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl106.Appearance.Options.UseFont = True
        LabelControl106.Location = New System.Drawing.Point(375, 309)
        LabelControl106.Name = "LabelControl106"
        LabelControl106.Size = New System.Drawing.Size(94, 16)
        LabelControl106.TabIndex = 55
        LabelControl106.Text = "1st Front Dart"
        LabelControl106.Visible = False
        LabelControl105.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl105.Appearance.Options.UseFont = True
        LabelControl105.Location = New System.Drawing.Point(378, 332)
        LabelControl105.Name = "LabelControl105"
        LabelControl105.Size = New System.Drawing.Size(90, 16)
        LabelControl105.TabIndex = 36
        LabelControl105.Text = "1st Back Dart"
        LabelControl105.Visible = False
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1536, 830)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmBlouses.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmBlouses"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Blouses"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDefaults.ResumeLayout(False)
        Me.tabDimensions.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        CType(Me.grpBClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBClosure.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        CType(Me.optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBNecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBNecks.ResumeLayout(False)
        CType(Me.lstBNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHemSweep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHemSweep.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.optHemSweep2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemSweep1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUClosure.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.optClosure8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpYokes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYokes.ResumeLayout(False)
        Me.XtraScrollableControl52.ResumeLayout(False)
        CType(Me.optYokeStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYokeStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBYoke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFYoke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        CType(Me.lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSideseam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSideseam.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDarts.ResumeLayout(False)
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUFDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUFDarts.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.optFDarts11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBDartStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBDartStyle.ResumeLayout(False)
        Me.XtraScrollableControl60.ResumeLayout(False)
        CType(Me.optBDartStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDartStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDartStyle0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.XtraScrollableControl15.ResumeLayout(False)
        CType(Me.optFTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFDartStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFDartStyle.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        CType(Me.optFDartStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDartStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFDartStyle0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.XtraScrollableControl16.ResumeLayout(False)
        CType(Me.optBTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUBDarts.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.optBDarts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl36.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBShoulderDartLen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl50.ResumeLayout(False)
        CType(Me.chkBWaistPleats.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFWaistPleats.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl35.ResumeLayout(False)
        Me.XtraScrollableControl34.ResumeLayout(False)
        Me.XtraScrollableControl34.PerformLayout()
        CType(Me.cmbBustCupAdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbBTorsoDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDartPtHorz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDartPtVert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSleeve.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.lstSleeveCuffs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.lstSleeveStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvUnderarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvUnderarm.ResumeLayout(False)
        Me.XtraScrollableControl14.ResumeLayout(False)
        CType(Me.chkSleeveGusset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnderarmSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvCap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvCap.ResumeLayout(False)
        Me.XtraScrollableControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.PerformLayout()
        CType(Me.cmbSleeveGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCapHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvHemShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvHemShape.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        CType(Me.optSleeveHemShape7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveHemShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvSettings.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cmbSleevePleatWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvLength.ResumeLayout(False)
        Me.XtraScrollableControl19.ResumeLayout(False)
        CType(Me.chkDetachable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvPlacket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvPlacket.ResumeLayout(False)
        Me.XtraScrollableControl23.ResumeLayout(False)
        CType(Me.optPlacket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPlacket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvGodet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvGodet.ResumeLayout(False)
        Me.XtraScrollableControl21.ResumeLayout(False)
        CType(Me.optSleeveGodet3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveGodet2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSleeveGodet1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollar.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        CType(Me.lstCollarStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.XtraScrollableControl56.ResumeLayout(False)
        CType(Me.optLapelShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapelShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarNotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarNotch.ResumeLayout(False)
        Me.XtraScrollableControl28.ResumeLayout(False)
        CType(Me.optNotchType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNotchType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.optLapel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLapel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarShawlNotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarShawlNotch.ResumeLayout(False)
        Me.XtraScrollableControl27.ResumeLayout(False)
        CType(Me.optShawlNotchType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optShawlNotchType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optShawlNotchType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarStyle.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        CType(Me.optCollarLine1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCollarLine3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCollarLine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarRoll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarRoll.ResumeLayout(False)
        Me.XtraScrollableControl29.ResumeLayout(False)
        CType(Me.optRollType4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRollType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarSettings.ResumeLayout(False)
        Me.XtraScrollableControl30.ResumeLayout(False)
        Me.XtraScrollableControl30.PerformLayout()
        CType(Me.cmbCollarBandHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeakDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollarBand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLapelAngle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLapelWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchAngle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarSpread.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarPoints.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPocket.ResumeLayout(False)
        CType(Me.optLPocket9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        Me.XtraScrollableControl61.ResumeLayout(False)
        Me.XtraScrollableControl61.PerformLayout()
        CType(Me.cmbPktWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktHeight5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktWidth6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPocket5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl33.ResumeLayout(False)
        Me.GroupControl33.PerformLayout()
        CType(Me.optLPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        CType(Me.GroupControl40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl40.ResumeLayout(False)
        Me.XtraScrollableControl39.ResumeLayout(False)
        CType(Me.optGodetStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGodetStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGodetStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl41.ResumeLayout(False)
        Me.XtraScrollableControl40.ResumeLayout(False)
        CType(Me.optHemShape9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
