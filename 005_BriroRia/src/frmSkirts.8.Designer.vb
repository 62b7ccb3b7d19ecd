Partial Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSkirts))
        LabelControl10.Size = New System.Drawing.Size(160, 2)
        LabelControl10.TabIndex = 113
        LabelControl83.Appearance.BackColor = Color.Gainsboro
        LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseBackColor = True
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl83.Location = New System.Drawing.Point(19, 100)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(160, 2)
        LabelControl83.TabIndex = 112
        cmbKickPleat.Enabled = False
        cmbKickPleat.Location = New System.Drawing.Point(132, 252)
        cmbKickPleat.Name = "cmbKickPleat"
        cmbKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKickPleat.Properties.Appearance.Options.UseFont = True
        cmbKickPleat.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKickPleat.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKickPleat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKickPleat.Properties.DropDownRows = 15
        cmbKickPleat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKickPleat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        cmbKickPleat.TabIndex = 103
        LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl9.Appearance.Options.UseFont = True
        LabelControl9.Location = New System.Drawing.Point(16, 255)
        LabelControl9.Name = "LabelControl9"
        LabelControl9.Size = New System.Drawing.Size(86, 16)
        LabelControl9.TabIndex = 102
        LabelControl9.Text = "Pleat Height:"
        cmbSkirtGathers.Enabled = False
        cmbSkirtGathers.Location = New System.Drawing.Point(132, 146)
        cmbSkirtGathers.Name = "cmbSkirtGathers"
        cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        cmbSkirtGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSkirtGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSkirtGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSkirtGathers.Properties.DropDownRows = 15
        cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSkirtGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSkirtGathers.Size = New System.Drawing.Size(63, 22)
        cmbSkirtGathers.TabIndex = 101
        LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl8.Appearance.Options.UseFont = True
        LabelControl8.Location = New System.Drawing.Point(14, 149)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New System.Drawing.Size(92, 16)
        LabelControl8.TabIndex = 100
        LabelControl8.Text = "Skirt Gathers:"
        cmbNumPleats.Enabled = False
        cmbNumPleats.Location = New System.Drawing.Point(132, 226)
        cmbNumPleats.Name = "cmbNumPleats"
        cmbNumPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbNumPleats.Properties.Appearance.Options.UseFont = True
        cmbNumPleats.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbNumPleats.Properties.AppearanceDropDown.Options.UseFont = True
        cmbNumPleats.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbNumPleats.Properties.DropDownRows = 15
        cmbNumPleats.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbNumPleats.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbNumPleats.Size = New System.Drawing.Size(63, 22)
        cmbNumPleats.TabIndex = 97
        LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.Location = New System.Drawing.Point(14, 229)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New System.Drawing.Size(79, 16)
        LabelControl4.TabIndex = 96
        LabelControl4.Text = "Num Pleats:"
        cmbFlare.Enabled = False
        cmbFlare.Location = New System.Drawing.Point(132, 39)
        cmbFlare.Name = "cmbFlare"
        cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlare.Properties.Appearance.Options.UseFont = True
        cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlare.Properties.DropDownRows = 15
        cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlare.Size = New System.Drawing.Size(63, 22)
        cmbFlare.TabIndex = 95
        LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.Location = New System.Drawing.Point(15, 42)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New System.Drawing.Size(38, 16)
        LabelControl3.TabIndex = 94
        LabelControl3.Text = "Flare:"
        cmbWaistband.Location = New System.Drawing.Point(132, 118)
        cmbWaistband.Name = "cmbWaistband"
        cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbWaistband.Properties.Appearance.Options.UseFont = True
        cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistband.Properties.DropDownRows = 15
        cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistband.Size = New System.Drawing.Size(63, 22)
        cmbWaistband.TabIndex = 91
        LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl2.Appearance.Options.UseFont = True
        LabelControl2.Location = New System.Drawing.Point(15, 121)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New System.Drawing.Size(108, 16)
        LabelControl2.TabIndex = 90
        LabelControl2.Text = "Waistline Width:"
        cmbPleatWidth.Enabled = False
        cmbPleatWidth.Location = New System.Drawing.Point(132, 200)
        cmbPleatWidth.Name = "cmbPleatWidth"
        cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPleatWidth.Properties.DropDownRows = 15
        cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        cmbPleatWidth.TabIndex = 89
        LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl60.Appearance.Options.UseFont = True
        LabelControl60.Location = New System.Drawing.Point(14, 203)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(82, 16)
        LabelControl60.TabIndex = 88
        LabelControl60.Text = "Pleat Width:"
        LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New System.Drawing.Point(16, 17)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New System.Drawing.Size(86, 16)
        LabelControl100.TabIndex = 41
        LabelControl100.Text = "Skirt Length:"
        cmbSkirtLength.Location = New System.Drawing.Point(132, 13)
        cmbSkirtLength.Name = "cmbSkirtLength"
        cmbSkirtLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbSkirtLength.Properties.Appearance.Options.UseFont = True
        cmbSkirtLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbSkirtLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSkirtLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSkirtLength.Properties.DropDownRows = 15
        cmbSkirtLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSkirtLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSkirtLength.Size = New System.Drawing.Size(63, 22)
        cmbSkirtLength.TabIndex = 40
        cmbFlareDepth.Enabled = False
        cmbFlareDepth.Location = New System.Drawing.Point(132, 65)
        cmbFlareDepth.Name = "cmbFlareDepth"
        cmbFlareDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlareDepth.Properties.Appearance.Options.UseFont = True
        cmbFlareDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFlareDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFlareDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFlareDepth.Properties.DropDownRows = 15
        cmbFlareDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlareDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlareDepth.Size = New System.Drawing.Size(63, 22)
        cmbFlareDepth.TabIndex = 37
        cmbCfExtension.Location = New System.Drawing.Point(132, 432)
        cmbCfExtension.Name = "cmbCfExtension"
        cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCfExtension.Properties.Appearance.Options.UseFont = True
        cmbCfExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCfExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfExtension.Properties.DropDownRows = 15
        cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfExtension.Size = New System.Drawing.Size(63, 22)
        cmbCfExtension.TabIndex = 35
        LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl63.Appearance.Options.UseFont = True
        LabelControl63.Location = New System.Drawing.Point(15, 68)
        LabelControl63.Name = "LabelControl63"
        LabelControl63.Size = New System.Drawing.Size(82, 16)
        LabelControl63.TabIndex = 36
        LabelControl63.Text = "Flare Depth:"
        cmbButton.Location = New System.Drawing.Point(132, 310)
        cmbButton.Name = "cmbButton"
        cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbButton.Properties.Appearance.Options.UseFont = True
        cmbButton.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbButton.Properties.DropDownRows = 15
        cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbButton.Size = New System.Drawing.Size(63, 22)
        cmbButton.TabIndex = 31
        cmbCbExtension.Location = New System.Drawing.Point(132, 458)
        cmbCbExtension.Name = "cmbCbExtension"
        cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCbExtension.Properties.Appearance.Options.UseFont = True
        cmbCbExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCbExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbExtension.Properties.DropDownRows = 15
        cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbExtension.Size = New System.Drawing.Size(63, 22)
        cmbCbExtension.TabIndex = 30
        LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl78.Appearance.Options.UseFont = True
        LabelControl78.Location = New System.Drawing.Point(15, 433)
        LabelControl78.Name = "LabelControl78"
        LabelControl78.Size = New System.Drawing.Size(88, 16)
        LabelControl78.TabIndex = 29
        LabelControl78.Text = "Cf Extension:"
        LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl61.Appearance.Options.UseFont = True
        LabelControl61.Location = New System.Drawing.Point(16, 313)
        LabelControl61.Name = "LabelControl61"
        LabelControl61.Size = New System.Drawing.Size(82, 16)
        LabelControl61.TabIndex = 25
        LabelControl61.Text = "Button Size:"
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(14, 461)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(91, 16)
        LabelControl42.TabIndex = 24
        LabelControl42.Text = "Cb Extension:"
        ToolTipController1.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToolTipController1.Appearance.Options.UseFont = True
        ToolTipController1.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Object
        ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.RightTop
        ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Windows7
        ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.Standard
        XtraScrollableControl2.Controls.Add(Me.tabPatterns)
        XtraScrollableControl2.Controls.Add(Me.tabAll)
        XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
        XtraScrollableControl2.Name = "XtraScrollableControl2"
        XtraScrollableControl2.Size = New System.Drawing.Size(1447, 787)
        XtraScrollableControl2.TabIndex = 5
        Me.Appearance.BackColor = Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1447, 836)
        Me.ControlBox = False
        Me.Controls.Add(XtraScrollableControl2)
        Me.Controls.Add(barDockControlLeft)
        Me.Controls.Add(barDockControlRight)
        Me.Controls.Add(barDockControlBottom)
        Me.Controls.Add(barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmSkirts.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmSkirts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skirts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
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
        XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.optCircle4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCircle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCircle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCircle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        CType(Me.lstMainStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.optFlounce5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFlounce4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFlounce3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFlounce2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFlounce1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.optWrapShape6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWrapShape5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWrapShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWrapShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWrapShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWrapShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUClosure.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.optClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        CType(Me.optGores2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGores1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.optTiers3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optTiers2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optTiers1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        CType(Me.optWaist7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.XtraScrollableControl16.ResumeLayout(False)
        CType(Me.optBWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.XtraScrollableControl15.ResumeLayout(False)
        CType(Me.optFWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.XtraScrollableControl59.ResumeLayout(False)
        CType(Me.optSkirtLength5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHemSweep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHemSweep.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.optHemSweep3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemSweep2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemSweep1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUYoke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUYoke.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        CType(Me.optSkirtYoke7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSkirtYoke1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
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
        CType(Me.GroupControl33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl33.ResumeLayout(False)
        Me.GroupControl33.PerformLayout()
        Me.XtraScrollableControl32.ResumeLayout(False)
        Me.XtraScrollableControl32.PerformLayout()
        CType(Me.optLPocket9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLPocket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage6.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.chkBeltLoops.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPleats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPleats.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        CType(Me.chkSFPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFKickPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCbBoxPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl41.ResumeLayout(False)
        Me.XtraScrollableControl40.ResumeLayout(False)
        CType(Me.optHemShape9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        Me.XtraScrollableControl38.ResumeLayout(False)
        CType(Me.optHem0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHem1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl40.ResumeLayout(False)
        Me.XtraScrollableControl39.ResumeLayout(False)
        CType(Me.optGodetStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGodetStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optGodetStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHemShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl38.ResumeLayout(False)
        Me.GroupControl38.PerformLayout()
        Me.XtraScrollableControl37.ResumeLayout(False)
        Me.XtraScrollableControl37.PerformLayout()
        CType(Me.cmbFHemDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBHemDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage7.ResumeLayout(False)
        CType(Me.optWaist10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        CType(Me.optWaistFit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaistFit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClosure7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optWaist8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl36.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        Me.XtraScrollableControl18.PerformLayout()
        CType(Me.cmbBDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSsDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLowWaist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSsMove.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl47.ResumeLayout(False)
        Me.XtraScrollableControl46.ResumeLayout(False)
        Me.XtraScrollableControl46.PerformLayout()
        CType(Me.cmbLYokeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl44.ResumeLayout(False)
        Me.XtraScrollableControl43.ResumeLayout(False)
        Me.XtraScrollableControl43.PerformLayout()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl43.ResumeLayout(False)
        Me.XtraScrollableControl42.ResumeLayout(False)
        Me.XtraScrollableControl42.PerformLayout()
        CType(Me.cmbHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFacings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl46.ResumeLayout(False)
        Me.XtraScrollableControl45.ResumeLayout(False)
        Me.XtraScrollableControl45.PerformLayout()
        CType(Me.cmbZipperType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKickPleat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSkirtGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNumPleats.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWaistband.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPleatWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSkirtLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        XtraScrollableControl2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
