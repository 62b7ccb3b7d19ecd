Partial Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'This can be modified using the Windows Form Designer.  
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocker))
        Me.cboTEColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTEColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboTEColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTEColorEdit.Properties.ShowCustomColors = False
        Me.cboTEColorEdit.Properties.ShowSystemColors = False
        Me.cboTEColorEdit.Size = New System.Drawing.Size(185, 22)
        Me.cboTEColorEdit.TabIndex = 119
        Me.cboTEChangeHeight.Location = New System.Drawing.Point(24, 179)
        Me.cboTEChangeHeight.Name = "cboTEChangeHeight"
        Me.cboTEChangeHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTEChangeHeight.Properties.Appearance.Options.UseFont = True
        Me.cboTEChangeHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTEChangeHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTEChangeHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTEChangeHeight.Size = New System.Drawing.Size(70, 22)
        Me.cboTEChangeHeight.TabIndex = 117
        Me.cboTEChangeFont.Location = New System.Drawing.Point(19, 38)
        Me.cboTEChangeFont.Name = "cboTEChangeFont"
        Me.cboTEChangeFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTEChangeFont.Properties.Appearance.Options.UseFont = True
        Me.cboTEChangeFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTEChangeFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTEChangeFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTEChangeFont.Properties.DropDownRows = 15
        Me.cboTEChangeFont.Size = New System.Drawing.Size(185, 22)
        Me.cboTEChangeFont.TabIndex = 116
        Me._Label1_23.AutoSize = True
        Me._Label1_23.BackColor = System.Drawing.Color.Transparent
        Me._Label1_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_23.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label1_23.Location = New System.Drawing.Point(16, 76)
        Me._Label1_23.Name = "_Label1_23"
        Me._Label1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_23.Size = New System.Drawing.Size(47, 16)
        Me._Label1_23.TabIndex = 115
        Me._Label1_23.Text = "Color:"
        Me.lblNull3.AutoSize = True
        Me.lblNull3.BackColor = System.Drawing.Color.Transparent
        Me.lblNull3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull3.Location = New System.Drawing.Point(123, 147)
        Me.lblNull3.Name = "lblNull3"
        Me.lblNull3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull3.Size = New System.Drawing.Size(69, 16)
        Me.lblNull3.TabIndex = 114
        Me.lblNull3.Text = "Rotation:"
        Me.lblNull2.AutoSize = True
        Me.lblNull2.BackColor = System.Drawing.Color.Transparent
        Me.lblNull2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull2.Location = New System.Drawing.Point(16, 146)
        Me.lblNull2.Name = "lblNull2"
        Me.lblNull2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull2.Size = New System.Drawing.Size(56, 16)
        Me.lblNull2.TabIndex = 113
        Me.lblNull2.Text = "Height:"
        Me.lblNull1.AutoSize = True
        Me.lblNull1.BackColor = System.Drawing.Color.Transparent
        Me.lblNull1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull1.Location = New System.Drawing.Point(16, 12)
        Me.lblNull1.Name = "lblNull1"
        Me.lblNull1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull1.Size = New System.Drawing.Size(44, 16)
        Me.lblNull1.TabIndex = 112
        Me.lblNull1.Text = "Font:"
        Me.txtTEChangeRotation.CharacterOnly = False
        Me.txtTEChangeRotation.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTEChangeRotation.EnterKey = False
        Me.txtTEChangeRotation.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTEChangeRotation.Location = New System.Drawing.Point(126, 179)
        Me.txtTEChangeRotation.Mandatory = False
        Me.txtTEChangeRotation.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTEChangeRotation.Name = "txtTEChangeRotation"
        Me.txtTEChangeRotation.NumericOnly = True
        Me.txtTEChangeRotation.ReplaceApostrophe = False
        Me.txtTEChangeRotation.ReplaceChar = False
        Me.txtTEChangeRotation.ReplacePeriod = False
        Me.txtTEChangeRotation.SelectAllText = False
        Me.txtTEChangeRotation.Size = New System.Drawing.Size(66, 23)
        Me.txtTEChangeRotation.TabIndex = 111
        Me.txtTEChangeRotation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LabelControl32.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl32.Appearance.Options.UseBackColor = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Location = New System.Drawing.Point(38, 220)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl32.TabIndex = 110
        Me.fraCO.Appearance.BackColor = System.Drawing.Color.White
        Me.fraCO.Appearance.Options.UseBackColor = True
        Me.fraCO.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCO.AppearanceCaption.Options.UseFont = True
        Me.fraCO.Controls.Add(Me.XtraScrollableControl36)
        Me.fraCO.Location = New System.Drawing.Point(979, 426)
        Me.fraCO.Name = "fraCO"
        Me.fraCO.Size = New System.Drawing.Size(161, 167)
        Me.fraCO.TabIndex = 240
        Me.fraCO.Text = "Copy Objects"
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmdCOApply)
        Me.XtraScrollableControl36.Controls.Add(Me.Label19)
        Me.XtraScrollableControl36.Controls.Add(Me.txtCO)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl38)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl36.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(157, 142)
        Me.XtraScrollableControl36.TabIndex = 0
        Me.cmdCOApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdCOApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCOApply.Appearance.Options.UseBackColor = True
        Me.cmdCOApply.Appearance.Options.UseFont = True
        Me.cmdCOApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdCOApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCOApply.AppearanceHovered.Options.UseFont = True
        Me.cmdCOApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdCOApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdCOApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCOApply.AppearancePressed.Options.UseFont = True
        Me.cmdCOApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdCOApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCOApply.ImageOptions.Image = CType(resources.GetObject("cmdCOApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCOApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdCOApply.Location = New System.Drawing.Point(28, 78)
        Me.cmdCOApply.Name = "cmdCOApply"
        Me.cmdCOApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdCOApply.TabIndex = 396
        Me.cmdCOApply.Text = "Apply"
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(10, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 16)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "Copies"
        Me.txtCO.CharacterOnly = False
        Me.txtCO.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCO.EnterKey = False
        Me.txtCO.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCO.Location = New System.Drawing.Point(70, 14)
        Me.txtCO.Mandatory = False
        Me.txtCO.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCO.Name = "txtCO"
        Me.txtCO.NumericOnly = True
        Me.txtCO.ReplaceApostrophe = False
        Me.txtCO.ReplaceChar = False
        Me.txtCO.ReplacePeriod = False
        Me.txtCO.SelectAllText = False
        Me.txtCO.Size = New System.Drawing.Size(62, 23)
        Me.txtCO.TabIndex = 111
        Me.txtCO.Text = "1"
        Me.txtCO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LabelControl38.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl38.Appearance.Options.UseBackColor = True
        Me.LabelControl38.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl38.Location = New System.Drawing.Point(19, 59)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl38.TabIndex = 110
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1762, 1000)
        Me.Controls.Add(Me.fraCO)
        Me.Controls.Add(Me.fraSE)
        Me.Controls.Add(Me.fraTEChange)
        Me.Controls.Add(Me.fraSZ)
        Me.Controls.Add(Me.fraRA)
        Me.Controls.Add(Me.fraOF)
        Me.Controls.Add(Me.fraGR)
        Me.Controls.Add(Me.fraLP)
        Me.Controls.Add(Me.fraSV)
        Me.Controls.Add(Me.fraSS)
        Me.Controls.Add(Me.fraRC)
        Me.Controls.Add(Me.fraDT)
        Me.Controls.Add(Me.fraSQ)
        Me.Controls.Add(Me.fraMT)
        Me.Controls.Add(Me.fraRN)
        Me.Controls.Add(Me.fraFD)
        Me.Controls.Add(Me.fraRU)
        Me.Controls.Add(Me.fraSymSelect)
        Me.Controls.Add(Me.fraSG)
        Me.Controls.Add(Me.fraMD)
        Me.Controls.Add(Me.fraFI)
        Me.Controls.Add(Me.fraSK)
        Me.Controls.Add(Me.fraFT)
        Me.Controls.Add(Me.fraFP)
        Me.Controls.Add(Me.fraSL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.IconOptions.ShowIcon = False
        Me.KeyPreview = True
        Me.Name = "frmDocker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pattern Design"
        Me.TopMost = True
        CType(Me.fraSL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSL.ResumeLayout(False)
        Me.XtraScrollableControl15.ResumeLayout(False)
        Me.XtraScrollableControl15.PerformLayout()
        CType(Me.chkSLSetColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSLColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSL0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSLMitre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraFT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFT.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkFTPlot13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTPlot10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTCut0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTCut1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTCut2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFTCut3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraFP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFP.ResumeLayout(False)
        Me.XtraScrollableControl16.ResumeLayout(False)
        CType(Me.chkFP0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFP10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSK.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.fraFI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFI.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        CType(Me.cboFIColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraMD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMD.ResumeLayout(False)
        Me.XtraScrollableControl27.ResumeLayout(False)
        Me.XtraScrollableControl27.PerformLayout()
        CType(Me.fraSymSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSymSelect.ResumeLayout(False)
        Me.XtraScrollableControl42.ResumeLayout(False)
        Me.XtraScrollableControl42.PerformLayout()
        CType(Me.fraSG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSG.ResumeLayout(False)
        Me.XtraScrollableControl37.ResumeLayout(False)
        Me.XtraScrollableControl37.PerformLayout()
        CType(Me.fraRU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRU.ResumeLayout(False)
        Me.XtraScrollableControl23.ResumeLayout(False)
        Me.XtraScrollableControl23.PerformLayout()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRUDirection1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRUDirection0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraMT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMT.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.fraRN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRN.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        Me.XtraScrollableControl8.PerformLayout()
        CType(Me.fraFD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFD.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout()
        CType(Me.fraDT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDT.ResumeLayout(False)
        Me.XtraScrollableControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.PerformLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDT0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraOF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOF.ResumeLayout(False)
        Me.XtraScrollableControl34.ResumeLayout(False)
        Me.XtraScrollableControl34.PerformLayout()
        CType(Me.cboOFStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOFColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOFType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOF0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSQ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSQ.ResumeLayout(False)
        Me.XtraScrollableControl30.ResumeLayout(False)
        Me.XtraScrollableControl30.PerformLayout()
        CType(Me.fraSV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSV.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        Me.XtraScrollableControl11.PerformLayout()
        CType(Me.PictureEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSV1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSV0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSS.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.PerformLayout()
        CType(Me.fraRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRC.ResumeLayout(False)
        Me.XtraScrollableControl14.ResumeLayout(False)
        Me.XtraScrollableControl14.PerformLayout()
        CType(Me.fraGR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGR.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cboGRColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraLP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraLP.ResumeLayout(False)
        Me.XtraScrollableControl38.ResumeLayout(False)
        Me.XtraScrollableControl38.PerformLayout()
        CType(Me.optLP1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLP0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraRA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRA.ResumeLayout(False)
        Me.XtraScrollableControl28.ResumeLayout(False)
        Me.XtraScrollableControl28.PerformLayout()
        CType(Me.optRA6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRA0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSE.ResumeLayout(False)
        Me.XtraScrollableControl40.ResumeLayout(False)
        CType(Me.fraSZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSZ.ResumeLayout(False)
        Me.XtraScrollableControl26.ResumeLayout(False)
        Me.XtraScrollableControl26.PerformLayout()
        CType(Me.optScale2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optScale1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTEChange.ResumeLayout(False)
        Me.XtraScrollableControl29.ResumeLayout(False)
        Me.XtraScrollableControl29.PerformLayout()
        CType(Me.cboTEColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTEChangeHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTEChangeFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCO.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
