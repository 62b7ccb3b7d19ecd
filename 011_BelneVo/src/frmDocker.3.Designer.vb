Partial Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocker))
        Me.XtraScrollableControl11.Controls.Add(Me.Label25)
        Me.XtraScrollableControl11.Controls.Add(Me.txtSV)
        Me.XtraScrollableControl11.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(186, 281)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'PictureEdit5
        '
        Me.PictureEdit5.EditValue = CType(resources.GetObject("PictureEdit5.EditValue"), Object)
        Me.PictureEdit5.Location = New System.Drawing.Point(146, 169)
        Me.PictureEdit5.Name = "PictureEdit5"
        Me.PictureEdit5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit5.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit5.Size = New System.Drawing.Size(32, 32)
        Me.PictureEdit5.TabIndex = 400
        '
        'PictureEdit6
        '
        Me.PictureEdit6.EditValue = CType(resources.GetObject("PictureEdit6.EditValue"), Object)
        Me.PictureEdit6.Location = New System.Drawing.Point(146, 123)
        Me.PictureEdit6.Name = "PictureEdit6"
        Me.PictureEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit6.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit6.Size = New System.Drawing.Size(32, 32)
        Me.PictureEdit6.TabIndex = 399
        '
        'cmdSVApply
        '
        Me.cmdSVApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSVApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSVApply.Appearance.Options.UseBackColor = True
        Me.cmdSVApply.Appearance.Options.UseFont = True
        Me.cmdSVApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSVApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSVApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSVApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSVApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSVApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSVApply.AppearancePressed.Options.UseFont = True
        Me.cmdSVApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSVApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSVApply.ImageOptions.Image = CType(resources.GetObject("cmdSVApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSVApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdSVApply.Location = New System.Drawing.Point(38, 224)
        Me.cmdSVApply.Name = "cmdSVApply"
        Me.cmdSVApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSVApply.TabIndex = 396
        Me.cmdSVApply.Text = "Apply"
        '
        'optSV1
        '
        Me.optSV1.Location = New System.Drawing.Point(18, 174)
        Me.optSV1.Name = "optSV1"
        Me.optSV1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSV1.Properties.Appearance.Options.UseFont = True
        Me.optSV1.Properties.Caption = "Clockwise"
        Me.optSV1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSV1.Properties.RadioGroupIndex = 1
        Me.optSV1.Size = New System.Drawing.Size(119, 20)
        Me.optSV1.TabIndex = 171
        Me.optSV1.TabStop = False
        Me.optSV1.Tag = "1"
        '
        'optSV0
        '
        Me.optSV0.Location = New System.Drawing.Point(17, 135)
        Me.optSV0.Name = "optSV0"
        Me.optSV0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSV0.Properties.Appearance.Options.UseFont = True
        Me.optSV0.Properties.Caption = "CtnClockwise"
        Me.optSV0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSV0.Properties.RadioGroupIndex = 1
        Me.optSV0.Size = New System.Drawing.Size(132, 20)
        Me.optSV0.TabIndex = 170
        Me.optSV0.TabStop = False
        Me.optSV0.Tag = "0"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(14, 85)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(130, 2)
        Me.LabelControl14.TabIndex = 169
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(13, 99)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(72, 16)
        Me.Label24.TabIndex = 168
        Me.Label24.Text = "Direction:"
        '
        'lblSVUnits
        '
        Me.lblSVUnits.AutoSize = True
        Me.lblSVUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblSVUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSVUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSVUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSVUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSVUnits.Location = New System.Drawing.Point(107, 50)
        Me.lblSVUnits.Name = "lblSVUnits"
        Me.lblSVUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSVUnits.Size = New System.Drawing.Size(26, 16)
        Me.lblSVUnits.TabIndex = 167
        Me.lblSVUnits.Text = "ins"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(13, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(71, 16)
        Me.Label25.TabIndex = 166
        Me.Label25.Text = "Distance:"
        '
        'txtSV
        '
        Me.txtSV.CharacterOnly = False
        Me.txtSV.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSV.EnterKey = False
        Me.txtSV.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSV.Location = New System.Drawing.Point(37, 43)
        Me.txtSV.Mandatory = False
        Me.txtSV.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSV.Name = "txtSV"
        Me.txtSV.NumericOnly = True
        Me.txtSV.ReplaceApostrophe = False
        Me.txtSV.ReplaceChar = False
        Me.txtSV.ReplacePeriod = False
        Me.txtSV.SelectAllText = False
        Me.txtSV.Size = New System.Drawing.Size(64, 23)
        Me.txtSV.TabIndex = 165
        Me.txtSV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(18, 209)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl13.TabIndex = 110
        '
        'fraSS
        '
        Me.fraSS.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSS.Appearance.Options.UseBackColor = True
        Me.fraSS.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraSS.AppearanceCaption.Options.UseFont = True
        Me.fraSS.Controls.Add(Me.XtraScrollableControl9)
        Me.fraSS.Location = New System.Drawing.Point(594, 4)
        Me.fraSS.Name = "fraSS"
        Me.fraSS.Size = New System.Drawing.Size(161, 342)
        Me.fraSS.TabIndex = 224
        Me.fraSS.Text = "Slash/Spread"
        Me.fraSS.Visible = False
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.cmdSSApply)
        Me.XtraScrollableControl9.Controls.Add(Me.optSSDirection1)
        Me.XtraScrollableControl9.Controls.Add(Me.optSSDirection2)
        Me.XtraScrollableControl9.Controls.Add(Me.optSSDirection3)
        Me.XtraScrollableControl9.Controls.Add(Me.optSSDirection0)
        Me.XtraScrollableControl9.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl9.Controls.Add(Me.Label45)
        Me.XtraScrollableControl9.Controls.Add(Me.Label44)
        Me.XtraScrollableControl9.Controls.Add(Me.lblSSUnits)
        Me.XtraScrollableControl9.Controls.Add(Me.txtSS)
        Me.XtraScrollableControl9.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(157, 317)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'cmdSSApply
        '
        Me.cmdSSApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSSApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSSApply.Appearance.Options.UseBackColor = True
        Me.cmdSSApply.Appearance.Options.UseFont = True
        Me.cmdSSApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSSApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSSApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSSApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSSApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSSApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSSApply.AppearancePressed.Options.UseFont = True
        Me.cmdSSApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSSApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSSApply.ImageOptions.Image = CType(resources.GetObject("cmdSSApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSSApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdSSApply.Location = New System.Drawing.Point(32, 259)
        Me.cmdSSApply.Name = "cmdSSApply"
        Me.cmdSSApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSSApply.TabIndex = 396
        Me.cmdSSApply.Text = "Apply"
        '
        'optSSDirection1
        '
        Me.optSSDirection1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optSSDirection1.Appearance.Options.UseBackColor = True
        Me.optSSDirection1.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection1.AppearanceHovered.Options.UseForeColor = True
        Me.optSSDirection1.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection1.AppearancePressed.Options.UseForeColor = True
        Me.optSSDirection1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.optSSDirection1.GroupIndex = 5
        Me.optSSDirection1.ImageOptions.Image = CType(resources.GetObject("optSSDirection1.ImageOptions.Image"), System.Drawing.Image)
        Me.optSSDirection1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.optSSDirection1.Location = New System.Drawing.Point(105, 153)
        Me.optSSDirection1.Name = "optSSDirection1"
        Me.optSSDirection1.Size = New System.Drawing.Size(42, 42)
        Me.optSSDirection1.TabIndex = 261
        Me.optSSDirection1.TabStop = False
        Me.optSSDirection1.Tag = "1"
        '
        'optSSDirection2
        '
        Me.optSSDirection2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optSSDirection2.Appearance.Options.UseBackColor = True
        Me.optSSDirection2.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection2.AppearanceHovered.Options.UseForeColor = True
        Me.optSSDirection2.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection2.AppearancePressed.Options.UseForeColor = True
        Me.optSSDirection2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.optSSDirection2.GroupIndex = 5
        Me.optSSDirection2.ImageOptions.Image = CType(resources.GetObject("optSSDirection2.ImageOptions.Image"), System.Drawing.Image)
        Me.optSSDirection2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.optSSDirection2.Location = New System.Drawing.Point(57, 187)
        Me.optSSDirection2.Name = "optSSDirection2"
        Me.optSSDirection2.Size = New System.Drawing.Size(42, 42)
        Me.optSSDirection2.TabIndex = 260
        Me.optSSDirection2.TabStop = False
        Me.optSSDirection2.Tag = "2"
        '
        'optSSDirection3
        '
        Me.optSSDirection3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optSSDirection3.Appearance.Options.UseBackColor = True
        Me.optSSDirection3.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection3.AppearanceHovered.Options.UseForeColor = True
        Me.optSSDirection3.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection3.AppearancePressed.Options.UseForeColor = True
        Me.optSSDirection3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.optSSDirection3.GroupIndex = 5
        Me.optSSDirection3.ImageOptions.Image = CType(resources.GetObject("optSSDirection3.ImageOptions.Image"), System.Drawing.Image)
        Me.optSSDirection3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.optSSDirection3.Location = New System.Drawing.Point(8, 153)
        Me.optSSDirection3.Name = "optSSDirection3"
        Me.optSSDirection3.Size = New System.Drawing.Size(42, 42)
        Me.optSSDirection3.TabIndex = 259
        Me.optSSDirection3.TabStop = False
        Me.optSSDirection3.Tag = "3"
        '
        'optSSDirection0
        '
        Me.optSSDirection0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.optSSDirection0.Appearance.Options.UseBackColor = True
        Me.optSSDirection0.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection0.AppearanceHovered.Options.UseForeColor = True
        Me.optSSDirection0.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.optSSDirection0.AppearancePressed.Options.UseForeColor = True
        Me.optSSDirection0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.optSSDirection0.GroupIndex = 5
        Me.optSSDirection0.ImageOptions.Image = CType(resources.GetObject("optSSDirection0.ImageOptions.Image"), System.Drawing.Image)
        Me.optSSDirection0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.optSSDirection0.Location = New System.Drawing.Point(57, 122)
        Me.optSSDirection0.Name = "optSSDirection0"
        Me.optSSDirection0.Size = New System.Drawing.Size(42, 42)
        Me.optSSDirection0.TabIndex = 258
        Me.optSSDirection0.TabStop = False
        Me.optSSDirection0.Tag = "0"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(20, 75)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl11.TabIndex = 246
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(14, 92)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(72, 16)
        Me.Label45.TabIndex = 245
        Me.Label45.Text = "Direction:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(14, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(65, 16)
        Me.Label44.TabIndex = 244
        Me.Label44.Text = "Distance"
        '
        'lblSSUnits
        '
        Me.lblSSUnits.AutoSize = True
        Me.lblSSUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSSUnits.Location = New System.Drawing.Point(104, 41)
        Me.lblSSUnits.Name = "lblSSUnits"
        Me.lblSSUnits.Size = New System.Drawing.Size(26, 16)
        Me.lblSSUnits.TabIndex = 243
        Me.lblSSUnits.Text = "ins"
        '
        'txtSS
        '
        Me.txtSS.CharacterOnly = False
        Me.txtSS.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSS.EnterKey = False
        Me.txtSS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSS.Location = New System.Drawing.Point(40, 38)
        Me.txtSS.Mandatory = False
        Me.txtSS.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSS.Name = "txtSS"
        Me.txtSS.NumericOnly = True
        Me.txtSS.ReplaceApostrophe = False
        Me.txtSS.ReplaceChar = False
        Me.txtSS.ReplacePeriod = False
        Me.txtSS.SelectAllText = False
        Me.txtSS.Size = New System.Drawing.Size(58, 23)
        Me.txtSS.TabIndex = 242
        Me.txtSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(21, 246)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl10.TabIndex = 110
        '
        'fraRC
        '
        Me.fraRC.Appearance.BackColor = System.Drawing.Color.White
        Me.fraRC.Appearance.Options.UseBackColor = True
        Me.fraRC.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraRC.AppearanceCaption.Options.UseFont = True
        Me.fraRC.Controls.Add(Me.XtraScrollableControl14)
        Me.fraRC.Location = New System.Drawing.Point(395, 266)
        Me.fraRC.Name = "fraRC"
        Me.fraRC.Size = New System.Drawing.Size(183, 199)
        Me.fraRC.TabIndex = 223
        Me.fraRC.Text = "Radial Copy"
        '
        'XtraScrollableControl14
        '
        Me.XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl14.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl14.Controls.Add(Me.cmdRCApply)
        Me.XtraScrollableControl14.Controls.Add(Me.Label60)
        Me.XtraScrollableControl14.Controls.Add(Me.Label59)
        Me.XtraScrollableControl14.Controls.Add(Me.txtRCDeg)
        Me.XtraScrollableControl14.Controls.Add(Me.txtRCCopies)
        Me.XtraScrollableControl14.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl14.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl14.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl14.Name = "XtraScrollableControl14"
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(179, 174)
        Me.XtraScrollableControl14.TabIndex = 0
        '
        'cmdRCApply
        '
        Me.cmdRCApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdRCApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRCApply.Appearance.Options.UseBackColor = True
        Me.cmdRCApply.Appearance.Options.UseFont = True
        Me.cmdRCApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdRCApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRCApply.AppearanceHovered.Options.UseFont = True
        Me.cmdRCApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdRCApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdRCApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRCApply.AppearancePressed.Options.UseFont = True
        Me.cmdRCApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdRCApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdRCApply.ImageOptions.Image = CType(resources.GetObject("cmdRCApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdRCApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdRCApply.Location = New System.Drawing.Point(36, 111)
        Me.cmdRCApply.Name = "cmdRCApply"
        Me.cmdRCApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdRCApply.TabIndex = 396
        Me.cmdRCApply.Text = "Apply"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(11, 53)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(90, 16)
        Me.Label60.TabIndex = 114
        Me.Label60.Text = "Num Copies:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(11, 21)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(88, 16)
        Me.Label59.TabIndex = 113
        Me.Label59.Text = "Span Angle:"
        '
        'txtRCDeg
        '
        Me.txtRCDeg.CharacterOnly = False
        Me.txtRCDeg.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtRCDeg.EnterKey = False
        Me.txtRCDeg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRCDeg.Location = New System.Drawing.Point(108, 18)
        Me.txtRCDeg.Mandatory = False
        Me.txtRCDeg.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRCDeg.Name = "txtRCDeg"
        Me.txtRCDeg.NumericOnly = True
        Me.txtRCDeg.ReplaceApostrophe = False
        Me.txtRCDeg.ReplaceChar = False
        Me.txtRCDeg.ReplacePeriod = False
        Me.txtRCDeg.SelectAllText = False
        Me.txtRCDeg.Size = New System.Drawing.Size(57, 23)
        Me.txtRCDeg.TabIndex = 112
        Me.txtRCDeg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRCCopies
        '
        Me.txtRCCopies.CharacterOnly = False
        Me.txtRCCopies.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtRCCopies.EnterKey = False
        Me.txtRCCopies.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRCCopies.Location = New System.Drawing.Point(108, 47)
        Me.txtRCCopies.Mandatory = False
        Me.txtRCCopies.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRCCopies.Name = "txtRCCopies"
        Me.txtRCCopies.NumericOnly = True
        Me.txtRCCopies.ReplaceApostrophe = False
        Me.txtRCCopies.ReplaceChar = False
        Me.txtRCCopies.ReplacePeriod = False
        Me.txtRCCopies.SelectAllText = False
        Me.txtRCCopies.Size = New System.Drawing.Size(57, 23)
        Me.txtRCCopies.TabIndex = 111
        Me.txtRCCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(29, 95)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl17.TabIndex = 110
        '
        'fraGR
        '
        Me.fraGR.Appearance.BackColor = System.Drawing.Color.White
        Me.fraGR.Appearance.Options.UseBackColor = True
        Me.fraGR.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraGR.AppearanceCaption.Options.UseFont = True
        Me.fraGR.Controls.Add(Me.XtraScrollableControl24)
        Me.fraGR.Location = New System.Drawing.Point(1575, 506)
        Me.fraGR.Name = "fraGR"
        Me.fraGR.Size = New System.Drawing.Size(179, 354)
        Me.fraGR.TabIndex = 226
        Me.fraGR.Text = "Grid Settings"
        Me.fraGR.Visible = False
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmdGRApply)
        Me.XtraScrollableControl24.Controls.Add(Me.cboGRColorEdit)
        Me.XtraScrollableControl24.Controls.Add(Me.Label66)
        Me.XtraScrollableControl24.Controls.Add(Me.Label33)
        Me.XtraScrollableControl24.Controls.Add(Me.Label32)
        Me.XtraScrollableControl24.Controls.Add(Me.Label31)
        Me.XtraScrollableControl24.Controls.Add(Me.Label28)
        Me.XtraScrollableControl24.Controls.Add(Me.txtGRHeight)
        Me.XtraScrollableControl24.Controls.Add(Me.txtGRWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.txtGRRows)
        Me.XtraScrollableControl24.Controls.Add(Me.txtGRSts)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl24.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(175, 329)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'cmdGRApply
        '
        Me.cmdGRApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdGRApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGRApply.Appearance.Options.UseBackColor = True
        Me.cmdGRApply.Appearance.Options.UseFont = True
        Me.cmdGRApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdGRApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdGRApply.AppearanceHovered.Options.UseFont = True
        Me.cmdGRApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdGRApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdGRApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdGRApply.AppearancePressed.Options.UseFont = True
        Me.cmdGRApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdGRApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdGRApply.ImageOptions.Image = CType(resources.GetObject("cmdGRApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdGRApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdGRApply.Location = New System.Drawing.Point(28, 268)
        Me.cmdGRApply.Name = "cmdGRApply"
        Me.cmdGRApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdGRApply.TabIndex = 396
        Me.cmdGRApply.Text = "Apply"
        '
        'cboGRColorEdit
        '
        Me.cboGRColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboGRColorEdit.Location = New System.Drawing.Point(18, 211)
        Me.cboGRColorEdit.Name = "cboGRColorEdit"
        Me.cboGRColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGRColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboGRColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGRColorEdit.Properties.ShowSystemColors = False
        Me.cboGRColorEdit.Size = New System.Drawing.Size(138, 22)
        Me.cboGRColorEdit.TabIndex = 292
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(15, 177)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(71, 16)
        Me.Label66.TabIndex = 119
        Me.Label66.Text = "Grid Color"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(15, 113)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 16)
        Me.Label33.TabIndex = 118
        Me.Label33.Text = "Cell Height:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(15, 81)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 16)
        Me.Label32.TabIndex = 117
        Me.Label32.Text = "Cell Width:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(15, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 16)
        Me.Label31.TabIndex = 116
        Me.Label31.Text = "Rows:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(15, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 16)
        Me.Label28.TabIndex = 115
        Me.Label28.Text = "Columns:"
        '
        'txtGRHeight
        '
        Me.txtGRHeight.CharacterOnly = False
        Me.txtGRHeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtGRHeight.EnterKey = False
        Me.txtGRHeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGRHeight.Location = New System.Drawing.Point(108, 110)
        Me.txtGRHeight.Mandatory = False
        Me.txtGRHeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGRHeight.Name = "txtGRHeight"
        Me.txtGRHeight.NumericOnly = True
        Me.txtGRHeight.ReplaceApostrophe = False
        Me.txtGRHeight.ReplaceChar = False
        Me.txtGRHeight.ReplacePeriod = False
        Me.txtGRHeight.SelectAllText = False
        Me.txtGRHeight.Size = New System.Drawing.Size(48, 23)
        Me.txtGRHeight.TabIndex = 114
        Me.txtGRHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGRWidth
        '
        Me.txtGRWidth.CharacterOnly = False
        Me.txtGRWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtGRWidth.EnterKey = False
        Me.txtGRWidth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGRWidth.Location = New System.Drawing.Point(108, 78)
        Me.txtGRWidth.Mandatory = False
        Me.txtGRWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGRWidth.Name = "txtGRWidth"
        Me.txtGRWidth.NumericOnly = True
        Me.txtGRWidth.ReplaceApostrophe = False
        Me.txtGRWidth.ReplaceChar = False
        Me.txtGRWidth.ReplacePeriod = False
        Me.txtGRWidth.SelectAllText = False
        Me.txtGRWidth.Size = New System.Drawing.Size(48, 23)
        Me.txtGRWidth.TabIndex = 113
        Me.txtGRWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGRRows
        '
        Me.txtGRRows.CharacterOnly = False
        Me.txtGRRows.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtGRRows.EnterKey = False
        Me.txtGRRows.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGRRows.Location = New System.Drawing.Point(109, 49)
        Me.txtGRRows.Mandatory = False
        Me.txtGRRows.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGRRows.Name = "txtGRRows"
        Me.txtGRRows.NumericOnly = True
        Me.txtGRRows.ReplaceApostrophe = False
        Me.txtGRRows.ReplaceChar = False
        Me.txtGRRows.ReplacePeriod = False
        Me.txtGRRows.SelectAllText = False
        Me.txtGRRows.Size = New System.Drawing.Size(47, 23)
        Me.txtGRRows.TabIndex = 112
        Me.txtGRRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGRSts
        '
        Me.txtGRSts.CharacterOnly = False
        Me.txtGRSts.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtGRSts.EnterKey = False
        Me.txtGRSts.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGRSts.Location = New System.Drawing.Point(109, 19)
        Me.txtGRSts.Mandatory = False
        Me.txtGRSts.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGRSts.Name = "txtGRSts"
        Me.txtGRSts.NumericOnly = True
        Me.txtGRSts.ReplaceApostrophe = False
        Me.txtGRSts.ReplaceChar = False
        Me.txtGRSts.ReplacePeriod = False
        Me.txtGRSts.SelectAllText = False
        Me.txtGRSts.Size = New System.Drawing.Size(47, 23)
        Me.txtGRSts.TabIndex = 111
        Me.txtGRSts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl47.Appearance.Options.UseBackColor = True
        Me.LabelControl47.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl47.Location = New System.Drawing.Point(24, 251)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl47.TabIndex = 110
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseBackColor = True
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.Location = New System.Drawing.Point(25, 155)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl27.TabIndex = 110
        '
        'fraLP
        '
        Me.fraLP.Appearance.BackColor = System.Drawing.Color.White
        Me.fraLP.Appearance.Options.UseBackColor = True
        Me.fraLP.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraLP.AppearanceCaption.Options.UseFont = True
        Me.fraLP.Controls.Add(Me.XtraScrollableControl38)
        Me.fraLP.Location = New System.Drawing.Point(1153, 11)
        Me.fraLP.Name = "fraLP"
        Me.fraLP.Size = New System.Drawing.Size(205, 290)
        Me.fraLP.TabIndex = 227
        Me.fraLP.Text = "Locate Points"
        Me.fraLP.Visible = False
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.cmdLPApply)
        Me.XtraScrollableControl38.Controls.Add(Me.LabelControl40)
        Me.XtraScrollableControl38.Controls.Add(Me._Label1_3)
        Me.XtraScrollableControl38.Controls.Add(Me.lblLPUnits)
        Me.XtraScrollableControl38.Controls.Add(Me._Label1_2)
        Me.XtraScrollableControl38.Controls.Add(Me.txtLP1)
        Me.XtraScrollableControl38.Controls.Add(Me.txtLP0)
        Me.XtraScrollableControl38.Controls.Add(Me.LabelControl41)
        Me.XtraScrollableControl38.Controls.Add(Me.optLP1)
        Me.XtraScrollableControl38.Controls.Add(Me.optLP0)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl38.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(201, 265)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'cmdLPApply
        '
        Me.cmdLPApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdLPApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLPApply.Appearance.Options.UseBackColor = True
        Me.cmdLPApply.Appearance.Options.UseFont = True
        Me.cmdLPApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdLPApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLPApply.AppearanceHovered.Options.UseFont = True
        Me.cmdLPApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdLPApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdLPApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdLPApply.AppearancePressed.Options.UseFont = True
        Me.cmdLPApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdLPApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdLPApply.ImageOptions.Image = CType(resources.GetObject("cmdLPApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdLPApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdLPApply.Location = New System.Drawing.Point(47, 207)
        Me.cmdLPApply.Name = "cmdLPApply"
        Me.cmdLPApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdLPApply.TabIndex = 396
        Me.cmdLPApply.Text = "Apply"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl40.Appearance.Options.UseBackColor = True
        Me.LabelControl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl40.Location = New System.Drawing.Point(37, 193)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl40.TabIndex = 116
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label1_3.Location = New System.Drawing.Point(16, 137)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(83, 41)
        Me._Label1_3.TabIndex = 115
        Me._Label1_3.Text = "Number of Points:"
        '
        'lblLPUnits
        '
        Me.lblLPUnits.AutoSize = True
        Me.lblLPUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblLPUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLPUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLPUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLPUnits.Location = New System.Drawing.Point(158, 53)
        Me.lblLPUnits.Name = "lblLPUnits"
        Me.lblLPUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLPUnits.Size = New System.Drawing.Size(26, 16)
        Me.lblLPUnits.TabIndex = 114
        Me.lblLPUnits.Text = "ins"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


End Class
