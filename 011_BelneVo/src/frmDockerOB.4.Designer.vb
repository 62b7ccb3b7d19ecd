Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        '
        'txtSY
        '
        Me.txtSY.Name = "txtSY"
        Me.txtSY.NumericOnly = False
        Me.txtSY.ReplaceApostrophe = False
        Me.txtSY.ReplaceChar = True
        Me.txtSY.ReplacePeriod = False
        Me.txtSY.SelectAllText = False
        Me.txtSY.Size = New System.Drawing.Size(189, 23)
        Me.txtSY.TabIndex = 111
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl23.Appearance.Options.UseBackColor = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(43, 126)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(130, 2)
        Me.LabelControl23.TabIndex = 110
        '
        'fraOM
        '
        Me.fraOM.Appearance.BackColor = System.Drawing.Color.White
        Me.fraOM.Appearance.Options.UseBackColor = True
        Me.fraOM.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraOM.AppearanceCaption.Options.UseFont = True
        Me.fraOM.Controls.Add(Me.XtraScrollableControl5)
        Me.fraOM.Location = New System.Drawing.Point(463, 479)
        Me.fraOM.Name = "fraOM"
        Me.fraOM.Size = New System.Drawing.Size(200, 542)
        Me.fraOM.TabIndex = 242
        Me.fraOM.Text = "Object Manager"
        Me.fraOM.Visible = False
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM15)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect15)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM14)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect14)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM0)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM1)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM2)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM3)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM4)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM5)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM6)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM7)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM8)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect8)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect10)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect9)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect7)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect6)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect5)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect4)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect3)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect2)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect1)
        Me.XtraScrollableControl5.Controls.Add(Me.cmdOMSelect0)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM9)
        Me.XtraScrollableControl5.Controls.Add(Me.chkOM10)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl5.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(196, 517)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'chkOM15
        '
        Me.chkOM15.EditValue = True
        Me.chkOM15.Enabled = False
        Me.chkOM15.Location = New System.Drawing.Point(15, 241)
        Me.chkOM15.Name = "chkOM15"
        Me.chkOM15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM15.Properties.Appearance.Options.UseFont = True
        Me.chkOM15.Properties.Caption = "Bias Grainlines"
        Me.chkOM15.Size = New System.Drawing.Size(120, 20)
        Me.chkOM15.TabIndex = 315
        Me.chkOM15.TabStop = False
        Me.chkOM15.Tag = "5"
        '
        'cmdOMSelect15
        '
        Me.cmdOMSelect15.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect15.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect15.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect15.Enabled = False
        Me.cmdOMSelect15.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect15.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect15.Location = New System.Drawing.Point(141, 234)
        Me.cmdOMSelect15.Name = "cmdOMSelect15"
        Me.cmdOMSelect15.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect15.TabIndex = 314
        Me.cmdOMSelect15.Tag = "5"
        Me.cmdOMSelect15.ToolTip = "Select Grainlines"
        '
        'chkOM14
        '
        Me.chkOM14.EditValue = True
        Me.chkOM14.Enabled = False
        Me.chkOM14.Location = New System.Drawing.Point(15, 280)
        Me.chkOM14.Name = "chkOM14"
        Me.chkOM14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM14.Properties.Appearance.Options.UseFont = True
        Me.chkOM14.Properties.Caption = "Mirror Lines"
        Me.chkOM14.Size = New System.Drawing.Size(120, 20)
        Me.chkOM14.TabIndex = 312
        Me.chkOM14.TabStop = False
        Me.chkOM14.Tag = "14"
        '
        'cmdOMSelect14
        '
        Me.cmdOMSelect14.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect14.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect14.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect14.Enabled = False
        Me.cmdOMSelect14.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect14.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect14.Location = New System.Drawing.Point(141, 272)
        Me.cmdOMSelect14.Name = "cmdOMSelect14"
        Me.cmdOMSelect14.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect14.TabIndex = 311
        Me.cmdOMSelect14.Tag = "6"
        Me.cmdOMSelect14.ToolTip = "Select Mirror Lines"
        '
        'chkOM0
        '
        Me.chkOM0.EditValue = True
        Me.chkOM0.Enabled = False
        Me.chkOM0.Location = New System.Drawing.Point(15, 15)
        Me.chkOM0.Name = "chkOM0"
        Me.chkOM0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM0.Properties.Appearance.Options.UseFont = True
        Me.chkOM0.Properties.Caption = "Cut Lines"
        Me.chkOM0.Size = New System.Drawing.Size(120, 20)
        Me.chkOM0.TabIndex = 285
        Me.chkOM0.TabStop = False
        Me.chkOM0.Tag = "0"
        '
        'chkOM1
        '
        Me.chkOM1.EditValue = True
        Me.chkOM1.Enabled = False
        Me.chkOM1.Location = New System.Drawing.Point(15, 52)
        Me.chkOM1.Name = "chkOM1"
        Me.chkOM1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM1.Properties.Appearance.Options.UseFont = True
        Me.chkOM1.Properties.Caption = "Sew Lines"
        Me.chkOM1.Size = New System.Drawing.Size(120, 20)
        Me.chkOM1.TabIndex = 286
        Me.chkOM1.TabStop = False
        Me.chkOM1.Tag = "1"
        '
        'chkOM2
        '
        Me.chkOM2.EditValue = True
        Me.chkOM2.Enabled = False
        Me.chkOM2.Location = New System.Drawing.Point(15, 90)
        Me.chkOM2.Name = "chkOM2"
        Me.chkOM2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM2.Properties.Appearance.Options.UseFont = True
        Me.chkOM2.Properties.Caption = "Internal Lines"
        Me.chkOM2.Size = New System.Drawing.Size(120, 20)
        Me.chkOM2.TabIndex = 287
        Me.chkOM2.TabStop = False
        Me.chkOM2.Tag = "2"
        '
        'chkOM3
        '
        Me.chkOM3.EditValue = True
        Me.chkOM3.Enabled = False
        Me.chkOM3.Location = New System.Drawing.Point(15, 132)
        Me.chkOM3.Name = "chkOM3"
        Me.chkOM3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM3.Properties.Appearance.Options.UseFont = True
        Me.chkOM3.Properties.Caption = "Cut Outs"
        Me.chkOM3.Size = New System.Drawing.Size(120, 20)
        Me.chkOM3.TabIndex = 288
        Me.chkOM3.TabStop = False
        Me.chkOM3.Tag = "3"
        '
        'chkOM4
        '
        Me.chkOM4.EditValue = True
        Me.chkOM4.Enabled = False
        Me.chkOM4.Location = New System.Drawing.Point(15, 169)
        Me.chkOM4.Name = "chkOM4"
        Me.chkOM4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM4.Properties.Appearance.Options.UseFont = True
        Me.chkOM4.Properties.Caption = "Dart Legs"
        Me.chkOM4.Size = New System.Drawing.Size(120, 20)
        Me.chkOM4.TabIndex = 290
        Me.chkOM4.TabStop = False
        Me.chkOM4.Tag = "4"
        '
        'chkOM5
        '
        Me.chkOM5.EditValue = True
        Me.chkOM5.Enabled = False
        Me.chkOM5.Location = New System.Drawing.Point(15, 206)
        Me.chkOM5.Name = "chkOM5"
        Me.chkOM5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM5.Properties.Appearance.Options.UseFont = True
        Me.chkOM5.Properties.Caption = "Grainlines"
        Me.chkOM5.Size = New System.Drawing.Size(120, 20)
        Me.chkOM5.TabIndex = 297
        Me.chkOM5.TabStop = False
        Me.chkOM5.Tag = "5"
        '
        'chkOM6
        '
        Me.chkOM6.EditValue = True
        Me.chkOM6.Enabled = False
        Me.chkOM6.Location = New System.Drawing.Point(16, 319)
        Me.chkOM6.Name = "chkOM6"
        Me.chkOM6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM6.Properties.Appearance.Options.UseFont = True
        Me.chkOM6.Properties.Caption = "Foldlines"
        Me.chkOM6.Size = New System.Drawing.Size(120, 20)
        Me.chkOM6.TabIndex = 298
        Me.chkOM6.TabStop = False
        Me.chkOM6.Tag = "6"
        '
        'chkOM7
        '
        Me.chkOM7.EditValue = True
        Me.chkOM7.Enabled = False
        Me.chkOM7.Location = New System.Drawing.Point(16, 358)
        Me.chkOM7.Name = "chkOM7"
        Me.chkOM7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM7.Properties.Appearance.Options.UseFont = True
        Me.chkOM7.Properties.Caption = "Notches"
        Me.chkOM7.Size = New System.Drawing.Size(120, 20)
        Me.chkOM7.TabIndex = 299
        Me.chkOM7.TabStop = False
        Me.chkOM7.Tag = "7"
        '
        'chkOM8
        '
        Me.chkOM8.EditValue = True
        Me.chkOM8.Enabled = False
        Me.chkOM8.Location = New System.Drawing.Point(16, 471)
        Me.chkOM8.Name = "chkOM8"
        Me.chkOM8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM8.Properties.Appearance.Options.UseFont = True
        Me.chkOM8.Properties.Caption = "Text"
        Me.chkOM8.Size = New System.Drawing.Size(120, 20)
        Me.chkOM8.TabIndex = 300
        Me.chkOM8.TabStop = False
        Me.chkOM8.Tag = "8"
        '
        'cmdOMSelect8
        '
        Me.cmdOMSelect8.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect8.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect8.Enabled = False
        Me.cmdOMSelect8.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect8.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect8.Location = New System.Drawing.Point(141, 472)
        Me.cmdOMSelect8.Name = "cmdOMSelect8"
        Me.cmdOMSelect8.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect8.TabIndex = 118
        Me.cmdOMSelect8.Tag = "8"
        Me.cmdOMSelect8.ToolTip = "Select Text"
        '
        'cmdOMSelect10
        '
        Me.cmdOMSelect10.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect10.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect10.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect10.Enabled = False
        Me.cmdOMSelect10.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect10.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect10.Location = New System.Drawing.Point(142, 430)
        Me.cmdOMSelect10.Name = "cmdOMSelect10"
        Me.cmdOMSelect10.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect10.TabIndex = 118
        Me.cmdOMSelect10.Tag = "10"
        Me.cmdOMSelect10.ToolTip = "Select Symbols"
        '
        'cmdOMSelect9
        '
        Me.cmdOMSelect9.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect9.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect9.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect9.Enabled = False
        Me.cmdOMSelect9.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect9.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect9.Location = New System.Drawing.Point(141, 389)
        Me.cmdOMSelect9.Name = "cmdOMSelect9"
        Me.cmdOMSelect9.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect9.TabIndex = 118
        Me.cmdOMSelect9.Tag = "9"
        Me.cmdOMSelect9.ToolTip = "Select Drill Holes"
        '
        'cmdOMSelect7
        '
        Me.cmdOMSelect7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect7.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect7.Enabled = False
        Me.cmdOMSelect7.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect7.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect7.Location = New System.Drawing.Point(141, 349)
        Me.cmdOMSelect7.Name = "cmdOMSelect7"
        Me.cmdOMSelect7.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect7.TabIndex = 118
        Me.cmdOMSelect7.Tag = "7"
        Me.cmdOMSelect7.ToolTip = "Select Notches"
        '
        'cmdOMSelect6
        '
        Me.cmdOMSelect6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect6.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect6.Enabled = False
        Me.cmdOMSelect6.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect6.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect6.Location = New System.Drawing.Point(141, 310)
        Me.cmdOMSelect6.Name = "cmdOMSelect6"
        Me.cmdOMSelect6.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect6.TabIndex = 118
        Me.cmdOMSelect6.Tag = "6"
        Me.cmdOMSelect6.ToolTip = "Select Foldlines"
        '
        'cmdOMSelect5
        '
        Me.cmdOMSelect5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect5.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect5.Enabled = False
        Me.cmdOMSelect5.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect5.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect5.Location = New System.Drawing.Point(141, 198)
        Me.cmdOMSelect5.Name = "cmdOMSelect5"
        Me.cmdOMSelect5.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect5.TabIndex = 118
        Me.cmdOMSelect5.Tag = "5"
        Me.cmdOMSelect5.ToolTip = "Select Grainlines"
        '
        'cmdOMSelect4
        '
        Me.cmdOMSelect4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect4.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect4.Enabled = False
        Me.cmdOMSelect4.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect4.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect4.Location = New System.Drawing.Point(141, 160)
        Me.cmdOMSelect4.Name = "cmdOMSelect4"
        Me.cmdOMSelect4.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect4.TabIndex = 118
        Me.cmdOMSelect4.Tag = "4"
        Me.cmdOMSelect4.ToolTip = "Select Dart Legs"
        '
        'cmdOMSelect3
        '
        Me.cmdOMSelect3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect3.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect3.Enabled = False
        Me.cmdOMSelect3.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect3.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect3.Location = New System.Drawing.Point(141, 123)
        Me.cmdOMSelect3.Name = "cmdOMSelect3"
        Me.cmdOMSelect3.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect3.TabIndex = 118
        Me.cmdOMSelect3.Tag = "3"
        Me.cmdOMSelect3.ToolTip = "Select Cut Outs"
        '
        'cmdOMSelect2
        '
        Me.cmdOMSelect2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect2.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect2.Enabled = False
        Me.cmdOMSelect2.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect2.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect2.Location = New System.Drawing.Point(141, 84)
        Me.cmdOMSelect2.Name = "cmdOMSelect2"
        Me.cmdOMSelect2.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect2.TabIndex = 118
        Me.cmdOMSelect2.Tag = "2"
        Me.cmdOMSelect2.ToolTip = "Select Internal Lines"
        '
        'cmdOMSelect1
        '
        Me.cmdOMSelect1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect1.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect1.Enabled = False
        Me.cmdOMSelect1.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect1.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect1.Location = New System.Drawing.Point(141, 46)
        Me.cmdOMSelect1.Name = "cmdOMSelect1"
        Me.cmdOMSelect1.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect1.TabIndex = 118
        Me.cmdOMSelect1.Tag = "1"
        Me.cmdOMSelect1.ToolTip = "Select Sew Lines"
        '
        'cmdOMSelect0
        '
        Me.cmdOMSelect0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdOMSelect0.Appearance.Options.UseBackColor = True
        Me.cmdOMSelect0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdOMSelect0.Enabled = False
        Me.cmdOMSelect0.ImageOptions.Image = CType(resources.GetObject("cmdOMSelect0.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdOMSelect0.Location = New System.Drawing.Point(141, 11)
        Me.cmdOMSelect0.Name = "cmdOMSelect0"
        Me.cmdOMSelect0.Size = New System.Drawing.Size(43, 34)
        Me.cmdOMSelect0.TabIndex = 118
        Me.cmdOMSelect0.Tag = "0"
        Me.cmdOMSelect0.ToolTip = "Select Cut Lines"
        '
        'chkOM9
        '
        Me.chkOM9.EditValue = True
        Me.chkOM9.Enabled = False
        Me.chkOM9.Location = New System.Drawing.Point(16, 394)
        Me.chkOM9.Name = "chkOM9"
        Me.chkOM9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM9.Properties.Appearance.Options.UseFont = True
        Me.chkOM9.Properties.Caption = "Drill Holes"
        Me.chkOM9.Size = New System.Drawing.Size(120, 20)
        Me.chkOM9.TabIndex = 289
        Me.chkOM9.Tag = "9"
        '
        'chkOM10
        '
        Me.chkOM10.EditValue = True
        Me.chkOM10.Enabled = False
        Me.chkOM10.Location = New System.Drawing.Point(16, 432)
        Me.chkOM10.Name = "chkOM10"
        Me.chkOM10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOM10.Properties.Appearance.Options.UseFont = True
        Me.chkOM10.Properties.Caption = "Symbols"
        Me.chkOM10.Size = New System.Drawing.Size(120, 20)
        Me.chkOM10.TabIndex = 289
        Me.chkOM10.Tag = "10"
        '
        'lstSymbolFiles
        '
        Me.lstSymbolFiles.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSymbolFiles.FormattingEnabled = True
        Me.lstSymbolFiles.ItemHeight = 16
        Me.lstSymbolFiles.Location = New System.Drawing.Point(1425, 549)
        Me.lstSymbolFiles.Name = "lstSymbolFiles"
        Me.lstSymbolFiles.Size = New System.Drawing.Size(147, 52)
        Me.lstSymbolFiles.TabIndex = 243
        '
        'fraSizeMgr
        '
        Me.fraSizeMgr.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSizeMgr.Appearance.Options.UseBackColor = True
        Me.fraSizeMgr.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSizeMgr.AppearanceCaption.Options.UseFont = True
        Me.fraSizeMgr.Controls.Add(Me.XtraScrollableControl12)
        Me.fraSizeMgr.Location = New System.Drawing.Point(933, 444)
        Me.fraSizeMgr.Name = "fraSizeMgr"
        Me.fraSizeMgr.Size = New System.Drawing.Size(247, 473)
        Me.fraSizeMgr.TabIndex = 244
        Me.fraSizeMgr.Text = "Size Manager"
        Me.fraSizeMgr.Visible = False
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.cmdSizeSelect)
        Me.XtraScrollableControl12.Controls.Add(Me.lstSizes)
        Me.XtraScrollableControl12.Controls.Add(Me.cmdSizeHide)
        Me.XtraScrollableControl12.Controls.Add(Me.cmdSizeShow)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl12.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(243, 448)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'cmdSizeSelect
        '
        Me.cmdSizeSelect.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSizeSelect.Appearance.Options.UseBackColor = True
        Me.cmdSizeSelect.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSizeSelect.ImageOptions.Image = CType(resources.GetObject("cmdSizeSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSizeSelect.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSizeSelect.Location = New System.Drawing.Point(154, 14)
        Me.cmdSizeSelect.Name = "cmdSizeSelect"
        Me.cmdSizeSelect.Size = New System.Drawing.Size(42, 42)
        Me.cmdSizeSelect.TabIndex = 232
        '
        'lstSizes
        '
        Me.lstSizes.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSizes.Appearance.Options.UseFont = True
        Me.lstSizes.Location = New System.Drawing.Point(17, 70)
        Me.lstSizes.Name = "lstSizes"
        Me.lstSizes.Size = New System.Drawing.Size(211, 353)
        Me.lstSizes.TabIndex = 196
        '
        'cmdSizeHide
        '
        Me.cmdSizeHide.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSizeHide.Appearance.Options.UseBackColor = True
        Me.cmdSizeHide.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSizeHide.ImageOptions.Image = CType(resources.GetObject("cmdSizeHide.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSizeHide.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSizeHide.Location = New System.Drawing.Point(101, 14)
        Me.cmdSizeHide.Name = "cmdSizeHide"
        Me.cmdSizeHide.Size = New System.Drawing.Size(42, 42)
        Me.cmdSizeHide.TabIndex = 231
        '
        'cmdSizeShow
        '
        Me.cmdSizeShow.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSizeShow.Appearance.Options.UseBackColor = True
        Me.cmdSizeShow.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSizeShow.ImageOptions.Image = CType(resources.GetObject("cmdSizeShow.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSizeShow.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSizeShow.Location = New System.Drawing.Point(53, 14)
        Me.cmdSizeShow.Name = "cmdSizeShow"
        Me.cmdSizeShow.Size = New System.Drawing.Size(42, 42)
        Me.cmdSizeShow.TabIndex = 230
        '
        'fraNameGroup
        '
        Me.fraNameGroup.Appearance.BackColor = System.Drawing.Color.White
        Me.fraNameGroup.Appearance.Options.UseBackColor = True
        Me.fraNameGroup.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraNameGroup.AppearanceCaption.Options.UseFont = True
        Me.fraNameGroup.Controls.Add(Me.XtraScrollableControl21)
        Me.fraNameGroup.Location = New System.Drawing.Point(1119, 12)
        Me.fraNameGroup.Name = "fraNameGroup"
        Me.fraNameGroup.Size = New System.Drawing.Size(251, 376)
        Me.fraNameGroup.TabIndex = 245
        Me.fraNameGroup.Text = "Group Patterns"
        Me.fraNameGroup.Visible = False
        '
        'XtraScrollableControl21
        '
        Me.XtraScrollableControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl21.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl21.Controls.Add(Me.cboShowBodyType)
        Me.XtraScrollableControl21.Controls.Add(Me.Label34)
        Me.XtraScrollableControl21.Controls.Add(Me.Label27)
        Me.XtraScrollableControl21.Controls.Add(Me.Label26)
        Me.XtraScrollableControl21.Controls.Add(Me.cboSizes)
        Me.XtraScrollableControl21.Controls.Add(Me.cboSizeRange)
        Me.XtraScrollableControl21.Controls.Add(Me.cmdNameGroup)
        Me.XtraScrollableControl21.Controls.Add(Me.Label43)
        Me.XtraScrollableControl21.Controls.Add(Me.txtPatternName)
        Me.XtraScrollableControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl21.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl21.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl21.Name = "XtraScrollableControl21"
        Me.XtraScrollableControl21.Size = New System.Drawing.Size(247, 351)
        Me.XtraScrollableControl21.TabIndex = 0
        '
        'cboShowBodyType
        '
        Me.cboShowBodyType.EditValue = ""
        Me.cboShowBodyType.Location = New System.Drawing.Point(15, 113)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowBodyType.Properties.Appearance.Options.UseFont = True
        Me.cboShowBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cboShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowBodyType.Size = New System.Drawing.Size(208, 22)
        Me.cboShowBodyType.TabIndex = 406
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(12, 212)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 16)
        Me.Label34.TabIndex = 405
        Me.Label34.Text = "Size:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(12, 151)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 16)
        Me.Label27.TabIndex = 405
        Me.Label27.Text = "Size Range:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(12, 85)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 16)
        Me.Label26.TabIndex = 405
        Me.Label26.Text = "Body Type:"
        '
        'cboSizes
        '
        Me.cboSizes.Enabled = False
        Me.cboSizes.Location = New System.Drawing.Point(15, 240)
        Me.cboSizes.Name = "cboSizes"
        Me.cboSizes.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSizes.Properties.Appearance.Options.UseFont = True
        Me.cboSizes.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboSizes.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSizes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSizes.Properties.DropDownRows = 12
        Me.cboSizes.Size = New System.Drawing.Size(208, 22)
        Me.cboSizes.TabIndex = 404
        '
        'cboSizeRange
        '
        Me.cboSizeRange.Location = New System.Drawing.Point(15, 177)
        Me.cboSizeRange.Name = "cboSizeRange"
        Me.cboSizeRange.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSizeRange.Properties.Appearance.Options.UseFont = True
        Me.cboSizeRange.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboSizeRange.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSizeRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSizeRange.Properties.DropDownRows = 10
        Me.cboSizeRange.Size = New System.Drawing.Size(208, 22)
        Me.cboSizeRange.TabIndex = 403
        '
        'cmdNameGroup
        '
        Me.cmdNameGroup.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdNameGroup.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNameGroup.Appearance.Options.UseBackColor = True
        Me.cmdNameGroup.Appearance.Options.UseFont = True
        Me.cmdNameGroup.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdNameGroup.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdNameGroup.AppearanceHovered.Options.UseFont = True
        Me.cmdNameGroup.AppearanceHovered.Options.UseForeColor = True
        Me.cmdNameGroup.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdNameGroup.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdNameGroup.AppearancePressed.Options.UseFont = True
        Me.cmdNameGroup.AppearancePressed.Options.UseForeColor = True
        Me.cmdNameGroup.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdNameGroup.ImageOptions.Image = CType(resources.GetObject("cmdNameGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdNameGroup.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdNameGroup.Location = New System.Drawing.Point(68, 284)
        Me.cmdNameGroup.Name = "cmdNameGroup"
        Me.cmdNameGroup.Size = New System.Drawing.Size(100, 40)
        Me.cmdNameGroup.TabIndex = 396
        Me.cmdNameGroup.Text = "Apply"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(12, 15)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 16)
        Me.Label43.TabIndex = 112
        Me.Label43.Text = "Pattern Name"
        '
        'txtPatternName
        '
        Me.txtPatternName.AcceptsReturn = True
        Me.txtPatternName.CharacterOnly = False
        Me.txtPatternName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtPatternName.EnterKey = False
        Me.txtPatternName.Font = New System.Drawing.Font("Verdana", 12.18462!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatternName.Location = New System.Drawing.Point(15, 44)
        Me.txtPatternName.Mandatory = False
        Me.txtPatternName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPatternName.MaxLength = 25
        Me.txtPatternName.Name = "txtPatternName"
        Me.txtPatternName.NumericOnly = False
        Me.txtPatternName.ReplaceApostrophe = True
        Me.txtPatternName.ReplaceChar = True
        Me.txtPatternName.ReplacePeriod = False
        Me.txtPatternName.SelectAllText = False
        Me.txtPatternName.Size = New System.Drawing.Size(209, 27)
        Me.txtPatternName.TabIndex = 400
        Me.txtPatternName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraSymSelect
        '
        Me.fraSymSelect.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSymSelect.Appearance.Options.UseBackColor = True
        Me.fraSymSelect.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSymSelect.AppearanceCaption.Options.UseFont = True
        Me.fraSymSelect.Controls.Add(Me.XtraScrollableControl42)
        Me.fraSymSelect.Location = New System.Drawing.Point(1189, 409)
        Me.fraSymSelect.Name = "fraSymSelect"
        Me.fraSymSelect.Size = New System.Drawing.Size(201, 187)
        Me.fraSymSelect.TabIndex = 246
        Me.fraSymSelect.Text = "Select Symbol"
        Me.fraSymSelect.Visible = False
        '
        'XtraScrollableControl42
        '
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.cmdSymSelect)
        Me.XtraScrollableControl42.Controls.Add(Me.Label8)
        Me.XtraScrollableControl42.Controls.Add(Me.txtSymSelect)
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(197, 162)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'cmdSymSelect
        '
        Me.cmdSymSelect.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSymSelect.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSymSelect.Appearance.Options.UseBackColor = True
        Me.cmdSymSelect.Appearance.Options.UseFont = True
        Me.cmdSymSelect.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSymSelect.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSymSelect.AppearanceHovered.Options.UseFont = True
        Me.cmdSymSelect.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSymSelect.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSymSelect.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSymSelect.AppearancePressed.Options.UseFont = True
        Me.cmdSymSelect.AppearancePressed.Options.UseForeColor = True
        Me.cmdSymSelect.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSymSelect.ImageOptions.Image = CType(resources.GetObject("cmdSymSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSymSelect.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdSymSelect.Location = New System.Drawing.Point(42, 106)
        Me.cmdSymSelect.Name = "cmdSymSelect"
        Me.cmdSymSelect.Size = New System.Drawing.Size(100, 40)
        Me.cmdSymSelect.TabIndex = 395
        Me.cmdSymSelect.Text = "Apply"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(12, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "Symbol Name"
        '
        'txtSymSelect
        '
        Me.txtSymSelect.AcceptsReturn = True
        Me.txtSymSelect.CharacterOnly = False
        Me.txtSymSelect.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSymSelect.EnterKey = False
        Me.txtSymSelect.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSymSelect.Location = New System.Drawing.Point(16, 47)
        Me.txtSymSelect.Mandatory = False
        Me.txtSymSelect.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSymSelect.Name = "txtSymSelect"
        Me.txtSymSelect.NumericOnly = False
        Me.txtSymSelect.ReplaceApostrophe = False
        Me.txtSymSelect.ReplaceChar = True
        Me.txtSymSelect.ReplacePeriod = False
        Me.txtSymSelect.SelectAllText = False
        Me.txtSymSelect.Size = New System.Drawing.Size(163, 23)
        Me.txtSymSelect.TabIndex = 111
        Me.txtSymSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl44.Appearance.Options.UseBackColor = True
        Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    End Sub

End Class
