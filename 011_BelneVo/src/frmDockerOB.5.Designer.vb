Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeView
Imports System.Windows.Forms


Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        'LabelControl44
        Me.LabelControl44.Location = New System.Drawing.Point(37, 90)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl44.TabIndex = 110
        'fraRL
        Me.fraRL.Appearance.BackColor = System.Drawing.Color.White
        Me.fraRL.Appearance.Options.UseBackColor = True
        Me.fraRL.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraRL.AppearanceCaption.Options.UseFont = True
        Me.fraRL.Controls.Add(Me.XtraScrollableControl4)
        Me.fraRL.Location = New System.Drawing.Point(1388, 31)
        Me.fraRL.Name = "fraRL"
        Me.fraRL.Size = New System.Drawing.Size(188, 303)
        Me.fraRL.TabIndex = 247
        Me.fraRL.Text = "Reference Lines"
        Me.fraRL.Visible = False
        'XtraScrollableControl4
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.cmdRLApply)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL5)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL4)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL3)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL2)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL1)
        Me.XtraScrollableControl4.Controls.Add(Me.optRL0)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(184, 278)
        Me.XtraScrollableControl4.TabIndex = 0
        'cmdRLApply
        Me.cmdRLApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdRLApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRLApply.Appearance.Options.UseBackColor = True
        Me.cmdRLApply.Appearance.Options.UseFont = True
        Me.cmdRLApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdRLApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRLApply.AppearanceHovered.Options.UseFont = True
        Me.cmdRLApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdRLApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdRLApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRLApply.AppearancePressed.Options.UseFont = True
        Me.cmdRLApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdRLApply.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdRLApply.ImageOptions.Image = CType(resources.GetObject("cmdRLApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdRLApply.ImageOptions.Location = CType(1, DevExpress.XtraEditors.ImageLocation)
        Me.cmdRLApply.Location = New System.Drawing.Point(40, 212)
        Me.cmdRLApply.Name = "cmdRLApply"
        Me.cmdRLApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdRLApply.TabIndex = 397
        Me.cmdRLApply.Text = "Apply"
        'optRL5
        Me.optRL5.Location = New System.Drawing.Point(18, 130)
        Me.optRL5.Name = "optRL5"
        Me.optRL5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL5.Properties.Appearance.Options.UseFont = True
        Me.optRL5.Properties.Caption = "Mirror Line"
        Me.optRL5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL5.Properties.RadioGroupIndex = 1
        Me.optRL5.Size = New System.Drawing.Size(123, 20)
        Me.optRL5.TabIndex = 272
        Me.optRL5.TabStop = False
        Me.optRL5.Tag = "5"
        'optRL4
        Me.optRL4.Location = New System.Drawing.Point(18, 158)
        Me.optRL4.Name = "optRL4"
        Me.optRL4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL4.Properties.Appearance.Options.UseFont = True
        Me.optRL4.Properties.Caption = "Fold Line"
        Me.optRL4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL4.Properties.RadioGroupIndex = 1
        Me.optRL4.Size = New System.Drawing.Size(123, 20)
        Me.optRL4.TabIndex = 115
        Me.optRL4.TabStop = False
        Me.optRL4.Tag = "4"
        'optRL3
        Me.optRL3.Location = New System.Drawing.Point(18, 100)
        Me.optRL3.Name = "optRL3"
        Me.optRL3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL3.Properties.Appearance.Options.UseFont = True
        Me.optRL3.Properties.Caption = "Plaid Line"
        Me.optRL3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL3.Properties.RadioGroupIndex = 1
        Me.optRL3.Size = New System.Drawing.Size(123, 20)
        Me.optRL3.TabIndex = 114
        Me.optRL3.TabStop = False
        Me.optRL3.Tag = "3"
        'optRL2
        Me.optRL2.Location = New System.Drawing.Point(18, 72)
        Me.optRL2.Name = "optRL2"
        Me.optRL2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL2.Properties.Appearance.Options.UseFont = True
        Me.optRL2.Properties.Caption = "Stripe Line"
        Me.optRL2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL2.Properties.RadioGroupIndex = 1
        Me.optRL2.Size = New System.Drawing.Size(123, 20)
        Me.optRL2.TabIndex = 113
        Me.optRL2.TabStop = False
        Me.optRL2.Tag = "2"
        'optRL1
        Me.optRL1.Location = New System.Drawing.Point(18, 44)
        Me.optRL1.Name = "optRL1"
        Me.optRL1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL1.Properties.Appearance.Options.UseFont = True
        Me.optRL1.Properties.Caption = "Grade Line"
        Me.optRL1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL1.Properties.RadioGroupIndex = 1
        Me.optRL1.Size = New System.Drawing.Size(123, 20)
        Me.optRL1.TabIndex = 112
        Me.optRL1.TabStop = False
        Me.optRL1.Tag = "1"
        'optRL0
        Me.optRL0.Location = New System.Drawing.Point(18, 16)
        Me.optRL0.Name = "optRL0"
        Me.optRL0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRL0.Properties.Appearance.Options.UseFont = True
        Me.optRL0.Properties.Caption = "Grainlines"
        Me.optRL0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optRL0.Properties.RadioGroupIndex = 1
        Me.optRL0.Size = New System.Drawing.Size(123, 20)
        Me.optRL0.TabIndex = 111
        Me.optRL0.TabStop = False
        Me.optRL0.Tag = "0"
        'LabelControl6
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl6.Location = New System.Drawing.Point(35, 199)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl6.TabIndex = 110
        'fraSE
        Me.fraSE.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSE.Appearance.Options.UseBackColor = True
        Me.fraSE.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSE.AppearanceCaption.Options.UseFont = True
        Me.fraSE.Controls.Add(Me.XtraScrollableControl40)
        Me.fraSE.Location = New System.Drawing.Point(1191, 605)
        Me.fraSE.Name = "fraSE"
        Me.fraSE.Size = New System.Drawing.Size(224, 184)
        Me.fraSE.TabIndex = 248
        Me.fraSE.Text = "Selection"
        Me.fraSE.Visible = False
        'XtraScrollableControl40
        Me.XtraScrollableControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl40.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl40.Controls.Add(Me.cmdSEApply)
        Me.XtraScrollableControl40.Controls.Add(Me.cmdSE3)
        Me.XtraScrollableControl40.Controls.Add(Me.cmdSE2)
        Me.XtraScrollableControl40.Controls.Add(Me.cmdSE1)
        Me.XtraScrollableControl40.Controls.Add(Me.cmdSE0)
        Me.XtraScrollableControl40.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl40.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl40.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl40.Name = "XtraScrollableControl40"
        Me.XtraScrollableControl40.Size = New System.Drawing.Size(220, 159)
        Me.XtraScrollableControl40.TabIndex = 0
        'cmdSEApply
        Me.cmdSEApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSEApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSEApply.Appearance.Options.UseBackColor = True
        Me.cmdSEApply.Appearance.Options.UseFont = True
        Me.cmdSEApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSEApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSEApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSEApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSEApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSEApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSEApply.AppearancePressed.Options.UseFont = True
        Me.cmdSEApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSEApply.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdSEApply.ImageOptions.Image = CType(resources.GetObject("cmdSEApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSEApply.ImageOptions.Location = CType(1, DevExpress.XtraEditors.ImageLocation)
        Me.cmdSEApply.Location = New System.Drawing.Point(64, 106)
        Me.cmdSEApply.Name = "cmdSEApply"
        Me.cmdSEApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSEApply.TabIndex = 396
        Me.cmdSEApply.Text = "Apply"
        'cmdSE3
        Me.cmdSE3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE3.Appearance.Options.UseBackColor = True
        Me.cmdSE3.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdSE3.GroupIndex = 5
        Me.cmdSE3.ImageOptions.Image = CType(resources.GetObject("cmdSE3.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE3.Location = New System.Drawing.Point(159, 23)
        Me.cmdSE3.Name = "cmdSE3"
        Me.cmdSE3.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE3.TabIndex = 261
        Me.cmdSE3.TabStop = False
        Me.cmdSE3.Tag = "3"
        Me.cmdSE3.ToolTip = "Select Adjoining"
        'cmdSE2
        Me.cmdSE2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE2.Appearance.Options.UseBackColor = True
        Me.cmdSE2.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdSE2.GroupIndex = 5
        Me.cmdSE2.ImageOptions.Image = CType(resources.GetObject("cmdSE2.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE2.Location = New System.Drawing.Point(111, 23)
        Me.cmdSE2.Name = "cmdSE2"
        Me.cmdSE2.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE2.TabIndex = 260
        Me.cmdSE2.TabStop = False
        Me.cmdSE2.Tag = "2"
        Me.cmdSE2.ToolTip = "Select Window"
        'cmdSE1
        Me.cmdSE1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE1.Appearance.Options.UseBackColor = True
        Me.cmdSE1.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdSE1.GroupIndex = 5
        Me.cmdSE1.ImageOptions.Image = CType(resources.GetObject("cmdSE1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE1.Location = New System.Drawing.Point(63, 23)
        Me.cmdSE1.Name = "cmdSE1"
        Me.cmdSE1.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE1.TabIndex = 259
        Me.cmdSE1.TabStop = False
        Me.cmdSE1.Tag = "1"
        Me.cmdSE1.ToolTip = "Select Crossing"
        'cmdSE0
        Me.cmdSE0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSE0.Appearance.Options.UseBackColor = True
        Me.cmdSE0.ButtonStyle = CType(4, DevExpress.XtraEditors.Controls.BorderStyles)
        Me.cmdSE0.GroupIndex = 5
        Me.cmdSE0.ImageOptions.Image = CType(resources.GetObject("cmdSE0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSE0.Location = New System.Drawing.Point(15, 23)
        Me.cmdSE0.Name = "cmdSE0"
        Me.cmdSE0.Size = New System.Drawing.Size(42, 42)
        Me.cmdSE0.TabIndex = 258
        Me.cmdSE0.TabStop = False
        Me.cmdSE0.Tag = "0"
        Me.cmdSE0.ToolTip = "Select All"
        'LabelControl42
        Me.LabelControl42.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl42.Appearance.Options.UseBackColor = True
        Me.LabelControl42.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl42.Location = New System.Drawing.Point(37, 90)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl42.TabIndex = 110
        'frmDockerOB
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1598, 1059)
        Me.Controls.Add(Me.fraSE)
        Me.Controls.Add(Me.fraRL)
        Me.Controls.Add(Me.fraSymSelect)
        Me.Controls.Add(Me.fraNameGroup)
        Me.Controls.Add(Me.fraSizeMgr)
        Me.Controls.Add(Me.lstSymbolFiles)
        Me.Controls.Add(Me.fraOM)
        Me.Controls.Add(Me.fraSY)
        Me.Controls.Add(Me.fraOP)
        Me.Controls.Add(Me.fraPS)
        Me.Controls.Add(Me.fraNT)
        Me.Controls.Add(Me.fraSF)
        Me.Controls.Add(Me.fraCH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimizeBox = False
        Me.Name = "frmDockerOB"
        Me.ShowInTaskbar = False
        Me.Text = "Pattern Design"
        Me.TopMost = True
        CType(Me.fraCH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCH.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        Me.XtraScrollableControl31.PerformLayout()
        CType(Me.cboCHStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCHColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCHType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCHColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSF.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        Me.XtraScrollableControl18.PerformLayout()
        CType(Me.cboSFStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSFObject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSFType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPS.ResumeLayout(False)
        Me.XtraScrollableControl17.ResumeLayout(False)
        Me.XtraScrollableControl17.PerformLayout()
        CType(Me.cboPSColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPScale2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPScale1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkYP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPDirection1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optYPDirection0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraNT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNT.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cboNTCopies.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNTColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNT4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNT3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNT2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optNT0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOP.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColorEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOPDefaults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSY.ResumeLayout(False)
        Me.XtraScrollableControl19.ResumeLayout(False)
        Me.XtraScrollableControl19.PerformLayout()
        CType(Me.chkSY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOM.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.chkOM15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOM10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSizeMgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSizeMgr.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.lstSizes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraNameGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNameGroup.ResumeLayout(False)
        Me.XtraScrollableControl21.ResumeLayout(False)
        Me.XtraScrollableControl21.PerformLayout()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSizes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSizeRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSymSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSymSelect.ResumeLayout(False)
        Me.XtraScrollableControl42.ResumeLayout(False)
        Me.XtraScrollableControl42.PerformLayout()
        CType(Me.fraRL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRL.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.optRL5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRL4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRL3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRL2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRL0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSE.ResumeLayout(False)
        Me.XtraScrollableControl40.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
