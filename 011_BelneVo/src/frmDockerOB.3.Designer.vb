Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        LabelControl20.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl20.Appearance.Options.UseBackColor = True
        LabelControl20.Appearance.Options.UseFont = True
        LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl20.Location = New Point(265, 243)
        LabelControl20.Name = "LabelControl20"
        LabelControl20.Size = New Size(165, 2)
        LabelControl20.TabIndex = 110
        fraNT.Appearance.BackColor = Color.White
        fraNT.Appearance.Options.UseBackColor = True
        fraNT.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        fraNT.AppearanceCaption.Options.UseFont = True
        fraNT.Controls.Add(XtraScrollableControl2)
        fraNT.Location = New Point(7, 444)
        fraNT.Name = "fraNT"
        fraNT.Size = New Size(188, 551)
        fraNT.TabIndex = 238
        fraNT.Text = "Notches"
        fraNT.Visible = False
        XtraScrollableControl2.Appearance.BackColor = Color.White
        XtraScrollableControl2.Appearance.Options.UseBackColor = True
        XtraScrollableControl2.Controls.Add(cboNTCopies)
        XtraScrollableControl2.Controls.Add(Label73)
        XtraScrollableControl2.Controls.Add(Label69)
        XtraScrollableControl2.Controls.Add(cboNTColorEdit)
        XtraScrollableControl2.Controls.Add(cmdNTRotate)
        XtraScrollableControl2.Controls.Add(cmdNTApply)
        XtraScrollableControl2.Controls.Add(PictureBox44)
        XtraScrollableControl2.Controls.Add(PictureBox43)
        XtraScrollableControl2.Controls.Add(PictureBox42)
        XtraScrollableControl2.Controls.Add(PictureBox6)
        XtraScrollableControl2.Controls.Add(PictureBox7)
        XtraScrollableControl2.Controls.Add(Label211)
        XtraScrollableControl2.Controls.Add(Label110)
        XtraScrollableControl2.Controls.Add(Label121)
        XtraScrollableControl2.Controls.Add(txtNTDepth)
        XtraScrollableControl2.Controls.Add(txtNTWidth)
        XtraScrollableControl2.Controls.Add(txtNTDist)
        XtraScrollableControl2.Controls.Add(LabelControl4)
        XtraScrollableControl2.Controls.Add(optNT4)
        XtraScrollableControl2.Controls.Add(optNT3)
        XtraScrollableControl2.Controls.Add(optNT2)
        XtraScrollableControl2.Controls.Add(optNT1)
        XtraScrollableControl2.Controls.Add(optNT0)
        XtraScrollableControl2.Controls.Add(LabelControl3)
        XtraScrollableControl2.Dock = DockStyle.Fill
        XtraScrollableControl2.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl2.Location = New Point(2, 23)
        XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl2.Name = "XtraScrollableControl2"
        XtraScrollableControl2.Size = New Size(184, 526)
        XtraScrollableControl2.TabIndex = 0
        cboNTCopies.EditValue = "1"
        cboNTCopies.Location = New Point(92, 271)
        cboNTCopies.Name = "cboNTCopies"
        cboNTCopies.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cboNTCopies.Properties.Appearance.Options.UseFont = True
        cboNTCopies.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cboNTCopies.Properties.AppearanceDropDown.Options.UseFont = True
        cboNTCopies.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboNTCopies.Properties.Items.AddRange(New Object() {"1", "2", "3", "4"})
        cboNTCopies.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboNTCopies.Size = New Size(63, 22)
        cboNTCopies.TabIndex = 404
        Label73.AutoSize = True
        Label73.BackColor = Color.Transparent
        Label73.Cursor = Cursors.Default
        Label73.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label73.ForeColor = SystemColors.WindowText
        Label73.ImeMode = ImeMode.NoControl
        Label73.Location = New Point(11, 274)
        Label73.Name = "Label73"
        Label73.RightToLeft = RightToLeft.No
        Label73.Size = New Size(51, 16)
        Label73.TabIndex = 403
        Label73.Text = "Copies"
        Label69.AutoSize = True
        Label69.BackColor = Color.White
        Label69.Cursor = Cursors.Default
        Label69.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label69.ForeColor = SystemColors.ControlText
        Label69.ImeMode = ImeMode.NoControl
        Label69.Location = New Point(11, 313)
        Label69.Name = "Label69"
        Label69.RightToLeft = RightToLeft.No
        Label69.Size = New Size(47, 16)
        Label69.TabIndex = 402
        Label69.Text = "Color:"
        cboNTColorEdit.EditValue = System.Drawing.Color.Empty
        cboNTColorEdit.Location = New Point(15, 340)
        cboNTColorEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        cboNTColorEdit.Name = "cboNTColorEdit"
        cboNTColorEdit.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cboNTColorEdit.Properties.Appearance.Options.UseFont = True
        cboNTColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboNTColorEdit.Properties.ShowCustomColors = False
        cboNTColorEdit.Properties.ShowSystemColors = False
        cboNTColorEdit.Size = New Size(158, 22)
        cboNTColorEdit.TabIndex = 401
        cmdNTRotate.Appearance.BackColor = Color.Transparent
        cmdNTRotate.Appearance.Font = New Font("Verdana", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmdNTRotate.Appearance.Options.UseBackColor = True
        cmdNTRotate.Appearance.Options.UseFont = True
        cmdNTRotate.AppearanceHovered.Font = New Font("Verdana", 12.0!)
        cmdNTRotate.AppearanceHovered.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdNTRotate.AppearanceHovered.Options.UseFont = True
        cmdNTRotate.AppearanceHovered.Options.UseForeColor = True
        cmdNTRotate.AppearancePressed.Font = New Font("Verdana", 12.0!)
        cmdNTRotate.AppearancePressed.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdNTRotate.AppearancePressed.Options.UseFont = True
        cmdNTRotate.AppearancePressed.Options.UseForeColor = True
        cmdNTRotate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdNTRotate.Enabled = False
        cmdNTRotate.ImageOptions.Image = CType(resources.GetObject("cmdNTRotate.ImageOptions.Image"), System.Drawing.Image)
        cmdNTRotate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdNTRotate.Location = New Point(37, 463)
        cmdNTRotate.Name = "cmdNTRotate"
        cmdNTRotate.Size = New Size(109, 40)
        cmdNTRotate.TabIndex = 397
        cmdNTRotate.Text = "Flip"
        cmdNTApply.Appearance.BackColor = Color.Transparent
        cmdNTApply.Appearance.Font = New Font("Verdana", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmdNTApply.Appearance.Options.UseBackColor = True
        cmdNTApply.Appearance.Options.UseFont = True
        cmdNTApply.AppearanceHovered.Font = New Font("Verdana", 12.0!)
        cmdNTApply.AppearanceHovered.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdNTApply.AppearanceHovered.Options.UseFont = True
        cmdNTApply.AppearanceHovered.Options.UseForeColor = True
        cmdNTApply.AppearancePressed.Font = New Font("Verdana", 12.0!)
        cmdNTApply.AppearancePressed.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdNTApply.AppearancePressed.Options.UseFont = True
        cmdNTApply.AppearancePressed.Options.UseForeColor = True
        cmdNTApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdNTApply.ImageOptions.Image = CType(resources.GetObject("cmdNTApply.ImageOptions.Image"), System.Drawing.Image)
        cmdNTApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdNTApply.Location = New Point(37, 405)
        cmdNTApply.Name = "cmdNTApply"
        cmdNTApply.Size = New Size(100, 40)
        cmdNTApply.TabIndex = 396
        cmdNTApply.Text = "Apply"
        PictureBox44.BackgroundImage = CType(resources.GetObject("PictureBox44.BackgroundImage"), System.Drawing.Image)
        PictureBox44.BackgroundImageLayout = ImageLayout.Center
        PictureBox44.ImeMode = ImeMode.NoControl
        PictureBox44.Location = New Point(144, 117)
        PictureBox44.Name = "PictureBox44"
        PictureBox44.Size = New Size(16, 16)
        PictureBox44.TabIndex = 269
        PictureBox44.TabStop = False
        PictureBox43.BackgroundImage = CType(resources.GetObject("PictureBox43.BackgroundImage"), System.Drawing.Image)
        PictureBox43.BackgroundImageLayout = ImageLayout.Center
        PictureBox43.ImeMode = ImeMode.NoControl
        PictureBox43.Location = New Point(144, 92)
        PictureBox43.Name = "PictureBox43"
        PictureBox43.Size = New Size(16, 16)
        PictureBox43.TabIndex = 268
        PictureBox43.TabStop = False
        PictureBox42.BackgroundImage = CType(resources.GetObject("PictureBox42.BackgroundImage"), System.Drawing.Image)
        PictureBox42.BackgroundImageLayout = ImageLayout.Center
        PictureBox42.ImeMode = ImeMode.NoControl
        PictureBox42.Location = New Point(144, 66)
        PictureBox42.Name = "PictureBox42"
        PictureBox42.Size = New Size(16, 16)
        PictureBox42.TabIndex = 267
        PictureBox42.TabStop = False
        PictureBox6.BackgroundImage = CType(resources.GetObject("PictureBox6.BackgroundImage"), System.Drawing.Image)
        PictureBox6.BackgroundImageLayout = ImageLayout.Center
        PictureBox6.ImeMode = ImeMode.NoControl
        PictureBox6.Location = New Point(144, 40)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New Size(16, 16)
        PictureBox6.TabIndex = 266
        PictureBox6.TabStop = False
        PictureBox7.BackgroundImage = CType(resources.GetObject("PictureBox7.BackgroundImage"), System.Drawing.Image)
        PictureBox7.BackgroundImageLayout = ImageLayout.Center
        PictureBox7.ImeMode = ImeMode.NoControl
        PictureBox7.Location = New Point(144, 14)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New Size(16, 16)
        PictureBox7.TabIndex = 265
        PictureBox7.TabStop = False
        Label211.AutoSize = True
        Label211.BackColor = Color.Transparent
        Label211.Cursor = Cursors.Default
        Label211.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label211.ForeColor = SystemColors.WindowText
        Label211.ImeMode = ImeMode.NoControl
        Label211.Location = New Point(10, 180)
        Label211.Name = "Label211"
        Label211.RightToLeft = RightToLeft.No
        Label211.Size = New Size(53, 16)
        Label211.TabIndex = 263
        Label211.Text = "Depth:"
        Label110.AutoSize = True
        Label110.BackColor = Color.Transparent
        Label110.Cursor = Cursors.Default
        Label110.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label110.ForeColor = SystemColors.WindowText
        Label110.ImeMode = ImeMode.NoControl
        Label110.Location = New Point(11, 210)
        Label110.Name = "Label110"
        Label110.RightToLeft = RightToLeft.No
        Label110.Size = New Size(52, 16)
        Label110.TabIndex = 262
        Label110.Text = "Width:"
        Label121.AutoSize = True
        Label121.BackColor = Color.Transparent
        Label121.Cursor = Cursors.Default
        Label121.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label121.ForeColor = SystemColors.WindowText
        Label121.ImeMode = ImeMode.NoControl
        Label121.Location = New Point(11, 240)
        Label121.Name = "Label121"
        Label121.RightToLeft = RightToLeft.No
        Label121.Size = New Size(71, 16)
        Label121.TabIndex = 261
        Label121.Text = "Distance:"
        txtNTDepth.CharacterOnly = False
        txtNTDepth.EnterFocusColor = Color.LemonChiffon
        txtNTDepth.EnterKey = False
        txtNTDepth.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtNTDepth.Location = New Point(92, 175)
        txtNTDepth.Mandatory = False
        txtNTDepth.MandatoryColor = Color.Empty
        txtNTDepth.Name = "txtNTDepth"
        txtNTDepth.NumericOnly = True
        txtNTDepth.ReplaceApostrophe = False
        txtNTDepth.ReplaceChar = False
        txtNTDepth.ReplacePeriod = False
        txtNTDepth.SelectAllText = False
        txtNTDepth.Size = New Size(63, 23)
        txtNTDepth.TabIndex = 258
        txtNTDepth.TextAlign = HorizontalAlignment.Right
        txtNTWidth.CharacterOnly = False
        txtNTWidth.EnterFocusColor = Color.LemonChiffon
        txtNTWidth.EnterKey = False
        txtNTWidth.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtNTWidth.Location = New Point(92, 205)
        txtNTWidth.Mandatory = False
        txtNTWidth.MandatoryColor = Color.Empty
        txtNTWidth.Name = "txtNTWidth"
        txtNTWidth.NumericOnly = True
        txtNTWidth.ReplaceApostrophe = False
        txtNTWidth.ReplaceChar = False
        txtNTWidth.ReplacePeriod = False
        txtNTWidth.SelectAllText = False
        txtNTWidth.Size = New Size(63, 23)
        txtNTWidth.TabIndex = 259
        txtNTWidth.TextAlign = HorizontalAlignment.Right
        txtNTDist.CharacterOnly = False
        txtNTDist.EnterFocusColor = Color.LemonChiffon
        txtNTDist.EnterKey = False
        txtNTDist.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtNTDist.Location = New Point(92, 235)
        txtNTDist.Mandatory = False
        txtNTDist.MandatoryColor = Color.Empty
        txtNTDist.Name = "txtNTDist"
        txtNTDist.NumericOnly = True
        txtNTDist.ReplaceApostrophe = False
        txtNTDist.ReplaceChar = False
        txtNTDist.ReplacePeriod = False
        txtNTDist.SelectAllText = False
        txtNTDist.Size = New Size(63, 23)
        txtNTDist.TabIndex = 260
        txtNTDist.TextAlign = HorizontalAlignment.Right
        LabelControl4.Appearance.BackColor = Color.Gainsboro
        LabelControl4.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl4.Appearance.Options.UseBackColor = True
        LabelControl4.Appearance.Options.UseFont = True
        LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl4.Location = New Point(27, 157)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New Size(115, 2)
        LabelControl4.TabIndex = 116
        optNT4.Location = New Point(15, 115)
        optNT4.Name = "optNT4"
        optNT4.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optNT4.Properties.Appearance.Options.UseFont = True
        optNT4.Properties.Caption = "Castle Notch"
        optNT4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optNT4.Properties.RadioGroupIndex = 1
        optNT4.Size = New Size(127, 20)
        optNT4.TabIndex = 115
        optNT4.TabStop = False
        optNT4.Tag = "4"
        optNT3.Location = New Point(15, 90)
        optNT3.Name = "optNT3"
        optNT3.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optNT3.Properties.Appearance.Options.UseFont = True
        optNT3.Properties.Caption = "V Notch"
        optNT3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optNT3.Properties.RadioGroupIndex = 1
        optNT3.Size = New Size(114, 20)
        optNT3.TabIndex = 114
        optNT3.TabStop = False
        optNT3.Tag = "3"
        optNT2.Location = New Point(15, 65)
        optNT2.Name = "optNT2"
        optNT2.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optNT2.Properties.Appearance.Options.UseFont = True
        optNT2.Properties.Caption = "U Notch"
        optNT2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optNT2.Properties.RadioGroupIndex = 1
        optNT2.Size = New Size(102, 20)
        optNT2.TabIndex = 113
        optNT2.TabStop = False
        optNT2.Tag = "2"
        optNT1.Location = New Point(15, 39)
        optNT1.Name = "optNT1"
        optNT1.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optNT1.Properties.Appearance.Options.UseFont = True
        optNT1.Properties.Caption = "T Notch"
        optNT1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optNT1.Properties.RadioGroupIndex = 1
        optNT1.Size = New Size(102, 20)
        optNT1.TabIndex = 112
        optNT1.TabStop = False
        optNT1.Tag = "1"
        optNT0.Location = New Point(15, 12)
        optNT0.Name = "optNT0"
        optNT0.Properties.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optNT0.Properties.Appearance.Options.UseFont = True
        optNT0.Properties.Caption = "Slit Notch"
        optNT0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optNT0.Properties.RadioGroupIndex = 1
        optNT0.Size = New Size(114, 20)
        optNT0.TabIndex = 111
        optNT0.TabStop = False
        optNT0.Tag = "0"
        LabelControl3.Appearance.BackColor = Color.Gainsboro
        LabelControl3.Appearance.Font = New Font("Verdana", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl3.Appearance.Options.UseBackColor = True
        LabelControl3.Appearance.Options.UseFont = True
        LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl3.Location = New Point(39, 391)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New Size(115, 2)
        LabelControl3.TabIndex = 110
        fraOP.Appearance.BackColor = Color.White
        fraOP.Appearance.Options.UseBackColor = True
        fraOP.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold)
        fraOP.AppearanceCaption.Options.UseFont = True
        fraOP.Controls.Add(XtraScrollableControl41)
        fraOP.Location = New Point(478, 15)
        fraOP.Name = "fraOP"
        fraOP.Size = New Size(260, 449)
        fraOP.TabIndex = 240
        fraOP.Text = "Object Settings"
        fraOP.Visible = False
        XtraScrollableControl41.Appearance.BackColor = Color.White
        XtraScrollableControl41.Appearance.Options.UseBackColor = True
        XtraScrollableControl41.Controls.Add(btnOPReset)
        XtraScrollableControl41.Controls.Add(btnOPApply)
        XtraScrollableControl41.Controls.Add(cboStyle)
        XtraScrollableControl41.Controls.Add(cboType)
        XtraScrollableControl41.Controls.Add(Label68)
        XtraScrollableControl41.Controls.Add(cboColorEdit)
        XtraScrollableControl41.Controls.Add(Label70)
        XtraScrollableControl41.Controls.Add(Label71)
        XtraScrollableControl41.Controls.Add(btnWidth4)
        XtraScrollableControl41.Controls.Add(btnWidth3)
        XtraScrollableControl41.Controls.Add(btnWidth2)
        XtraScrollableControl41.Controls.Add(btnWidth1)
        XtraScrollableControl41.Controls.Add(btnWidth0)
        XtraScrollableControl41.Controls.Add(Label72)
        XtraScrollableControl41.Controls.Add(chkOPDefaults)
        XtraScrollableControl41.Controls.Add(LabelControl43)
        XtraScrollableControl41.Dock = DockStyle.Fill
        XtraScrollableControl41.Location = New Point(2, 23)
        XtraScrollableControl41.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl41.Name = "XtraScrollableControl41"
        XtraScrollableControl41.Size = New Size(256, 424)
        XtraScrollableControl41.TabIndex = 0
        btnOPReset.Appearance.BackColor = Color.Transparent
        btnOPReset.Appearance.Font = New Font("Verdana", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnOPReset.Appearance.Options.UseBackColor = True
        btnOPReset.Appearance.Options.UseFont = True
        btnOPReset.AppearanceHovered.Font = New Font("Verdana", 12.0!)
        btnOPReset.AppearanceHovered.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnOPReset.AppearanceHovered.Options.UseFont = True
        btnOPReset.AppearanceHovered.Options.UseForeColor = True
        btnOPReset.AppearancePressed.Font = New Font("Verdana", 12.0!)
        btnOPReset.AppearancePressed.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnOPReset.AppearancePressed.Options.UseFont = True
        btnOPReset.AppearancePressed.Options.UseForeColor = True
        btnOPReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnOPReset.ImageOptions.Image = CType(resources.GetObject("btnOPReset.ImageOptions.Image"), System.Drawing.Image)
        btnOPReset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        btnOPReset.Location = New Point(127, 315)
        btnOPReset.Name = "btnOPReset"
        btnOPReset.Size = New Size(100, 40)
        btnOPReset.TabIndex = 399
        btnOPReset.Text = "Reset"
        btnOPApply.Appearance.BackColor = Color.Transparent
        btnOPApply.Appearance.Font = New Font("Verdana", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnOPApply.Appearance.Options.UseBackColor = True
        btnOPApply.Appearance.Options.UseFont = True
        btnOPApply.AppearanceHovered.Font = New Font("Verdana", 12.0!)
        btnOPApply.AppearanceHovered.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnOPApply.AppearanceHovered.Options.UseFont = True
        btnOPApply.AppearanceHovered.Options.UseForeColor = True
        btnOPApply.AppearancePressed.Font = New Font("Verdana", 12.0!)
        btnOPApply.AppearancePressed.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnOPApply.AppearancePressed.Options.UseFont = True
        btnOPApply.AppearancePressed.Options.UseForeColor = True
        btnOPApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnOPApply.ImageOptions.Image = CType(resources.GetObject("btnOPApply.ImageOptions.Image"), System.Drawing.Image)
        btnOPApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        btnOPApply.Location = New Point(21, 315)
        btnOPApply.Name = "btnOPApply"
        btnOPApply.Size = New Size(100, 40)
        btnOPApply.TabIndex = 398
        btnOPApply.Text = "Apply"
        cboStyle.Location = New Point(35, 171)
        cboStyle.Name = "cboStyle"
        cboStyle.Properties.Appearance.Font = New Font("Verdana", 9.75!)
        cboStyle.Properties.Appearance.Options.UseFont = True
        cboStyle.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75!)
        cboStyle.Properties.AppearanceDropDown.Options.UseFont = True
        cboStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboStyle.Size = New Size(187, 22)
        cboStyle.TabIndex = 309
        cboType.Location = New Point(35, 41)
        cboType.Name = "cboType"
        cboType.Properties.Appearance.Font = New Font("Verdana", 9.75!)
        cboType.Properties.Appearance.Options.UseFont = True
        cboType.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.75!)
        cboType.Properties.AppearanceDropDown.Options.UseFont = True
        cboType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboType.Properties.DropDownRows = 15
        cboType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sew Lines", CType(0, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Lines", CType(1, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Internal Lines", CType(2, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Outs", CType(3, Object), 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dart Legs", CType(4, Object), 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grainlines", CType(5, Object), 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Mirror Lines", CType(6, Object), 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Foldlines", "13", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Notches", CType(8, Object), 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Symbols", "10", 10), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Drill Holes", "9", 9), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grade Ref Lines", CType(7, Object), 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Stripe Lines", CType(11, Object), 11), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Plaid Lines", CType(12, Object), 12)})
        cboType.Size = New Size(187, 22)
        cboType.TabIndex = 308
        Label68.AutoSize = True
        Label68.Font = New Font("Verdana", 9.75!)
        Label68.ImeMode = ImeMode.NoControl
        Label68.Location = New Point(20, 73)
        Label68.Name = "Label68"
        Label68.Size = New Size(96, 16)
        Label68.TabIndex = 307
        Label68.Text = "Object Color:"
        cboColorEdit.EditValue = System.Drawing.Color.Empty
        cboColorEdit.Location = New Point(35, 102)
        cboColorEdit.Name = "cboColorEdit"
        cboColorEdit.Properties.Appearance.Font = New Font("Verdana", 9.75!)
        cboColorEdit.Properties.Appearance.Options.UseFont = True
        cboColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboColorEdit.Properties.ShowSystemColors = False
        cboColorEdit.Size = New Size(187, 22)
        cboColorEdit.TabIndex = 305
        Label70.AutoSize = True
        Label70.Font = New Font("Verdana", 9.75!)
        Label70.ImeMode = ImeMode.NoControl
        Label70.Location = New Point(20, 12)
        Label70.Name = "Label70"
        Label70.Size = New Size(95, 16)
        Label70.TabIndex = 304
        Label70.Text = "Object Type:"
        Label71.AutoSize = True
        Label71.BackColor = Color.Transparent
        Label71.Cursor = Cursors.Default
        Label71.Font = New Font("Verdana", 9.75!)
        Label71.ForeColor = SystemColors.ControlText
        Label71.ImeMode = ImeMode.NoControl
        Label71.Location = New Point(20, 141)
        Label71.Name = "Label71"
        Label71.RightToLeft = RightToLeft.No
        Label71.Size = New Size(97, 16)
        Label71.TabIndex = 303
        Label71.Text = "Object Style:"
        btnWidth4.Appearance.BackColor = Color.Transparent
        btnWidth4.Appearance.Font = New Font("Verdana", 9.75!)
        btnWidth4.Appearance.Options.UseBackColor = True
        btnWidth4.Appearance.Options.UseFont = True
        btnWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnWidth4.GroupIndex = 1
        btnWidth4.ImageOptions.Image = CType(resources.GetObject("btnWidth4.ImageOptions.Image"), System.Drawing.Image)
        btnWidth4.Location = New Point(189, 240)
        btnWidth4.Name = "btnWidth4"
        btnWidth4.Size = New Size(32, 32)
        btnWidth4.TabIndex = 302
        btnWidth4.TabStop = False
        btnWidth4.Tag = "4"
        btnWidth3.Appearance.BackColor = Color.Transparent
        btnWidth3.Appearance.Font = New Font("Verdana", 9.75!)
        btnWidth3.Appearance.Options.UseBackColor = True
        btnWidth3.Appearance.Options.UseFont = True
        btnWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnWidth3.GroupIndex = 1
        btnWidth3.ImageOptions.Image = CType(resources.GetObject("btnWidth3.ImageOptions.Image"), System.Drawing.Image)
        btnWidth3.Location = New Point(151, 240)
        btnWidth3.Name = "btnWidth3"
        btnWidth3.Size = New Size(32, 32)
        btnWidth3.TabIndex = 301
        btnWidth3.TabStop = False
        btnWidth3.Tag = "3"
        btnWidth2.Appearance.BackColor = Color.Transparent
        btnWidth2.Appearance.Font = New Font("Verdana", 9.75!)
        btnWidth2.Appearance.Options.UseBackColor = True
        btnWidth2.Appearance.Options.UseFont = True
        btnWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnWidth2.GroupIndex = 1
        btnWidth2.ImageOptions.Image = CType(resources.GetObject("btnWidth2.ImageOptions.Image"), System.Drawing.Image)
        btnWidth2.Location = New Point(113, 240)
        btnWidth2.Name = "btnWidth2"
        btnWidth2.Size = New Size(32, 32)
        btnWidth2.TabIndex = 300
        btnWidth2.TabStop = False
        btnWidth2.Tag = "2"
        btnWidth1.Appearance.BackColor = Color.Transparent
        btnWidth1.Appearance.Font = New Font("Verdana", 9.75!)
        btnWidth1.Appearance.Options.UseBackColor = True
        btnWidth1.Appearance.Options.UseFont = True
        btnWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnWidth1.GroupIndex = 1
        btnWidth1.ImageOptions.Image = CType(resources.GetObject("btnWidth1.ImageOptions.Image"), System.Drawing.Image)
        btnWidth1.Location = New Point(75, 240)
        btnWidth1.Name = "btnWidth1"
        btnWidth1.Size = New Size(32, 32)
        btnWidth1.TabIndex = 299
        btnWidth1.TabStop = False
        btnWidth1.Tag = "1"
        btnWidth0.Appearance.BackColor = Color.Transparent
        btnWidth0.Appearance.Font = New Font("Verdana", 9.75!)
        btnWidth0.Appearance.Options.UseBackColor = True
        btnWidth0.Appearance.Options.UseFont = True
        btnWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnWidth0.GroupIndex = 1
        btnWidth0.ImageOptions.Image = CType(resources.GetObject("btnWidth0.ImageOptions.Image"), System.Drawing.Image)
        btnWidth0.Location = New Point(37, 240)
        btnWidth0.Name = "btnWidth0"
        btnWidth0.Size = New Size(32, 32)
        btnWidth0.TabIndex = 298
        btnWidth0.TabStop = False
        btnWidth0.Tag = "0"
        Label72.AutoSize = True
        Label72.BackColor = Color.Transparent
        Label72.Cursor = Cursors.Default
        Label72.Font = New Font("Verdana", 9.75!)
        Label72.ForeColor = SystemColors.ControlText
        Label72.ImeMode = ImeMode.NoControl
        Label72.Location = New Point(20, 207)
        Label72.Name = "Label72"
        Label72.RightToLeft = RightToLeft.No
        Label72.Size = New Size(101, 16)
        Label72.TabIndex = 297
        Label72.Text = "Object Width:"
        chkOPDefaults.Enabled = False
        chkOPDefaults.Location = New Point(19, 379)
        chkOPDefaults.Name = "chkOPDefaults"
        chkOPDefaults.Properties.Appearance.Font = New Font("Verdana", 10.0!)
        chkOPDefaults.Properties.Appearance.Options.UseFont = True
        chkOPDefaults.Properties.Caption = "Set as default"
        chkOPDefaults.Size = New Size(164, 20)
        chkOPDefaults.TabIndex = 296
        LabelControl43.Appearance.BackColor = Color.Gainsboro
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl43.Location = New Point(37, 292)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New Size(175, 2)
        LabelControl43.TabIndex = 295
        fraSY.Appearance.BackColor = Color.White
        fraSY.Appearance.Options.UseBackColor = True
        fraSY.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold)
        fraSY.AppearanceCaption.Options.UseFont = True
        fraSY.Controls.Add(XtraScrollableControl19)
        fraSY.Location = New Point(233, 454)
        fraSY.Name = "fraSY"
        fraSY.Size = New Size(223, 228)
        fraSY.TabIndex = 241
        fraSY.Text = "Save Symbol"
        fraSY.Visible = False
        XtraScrollableControl19.Appearance.BackColor = Color.White
        XtraScrollableControl19.Appearance.Options.UseBackColor = True
        XtraScrollableControl19.Controls.Add(cmdSYApply)
        XtraScrollableControl19.Controls.Add(chkSY)
        XtraScrollableControl19.Controls.Add(Label55)
        XtraScrollableControl19.Controls.Add(txtSY)
        XtraScrollableControl19.Controls.Add(LabelControl23)
        XtraScrollableControl19.Dock = DockStyle.Fill
        XtraScrollableControl19.Location = New Point(2, 23)
        XtraScrollableControl19.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl19.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl19.Name = "XtraScrollableControl19"
        XtraScrollableControl19.Size = New Size(219, 203)
        XtraScrollableControl19.TabIndex = 0
        cmdSYApply.Appearance.BackColor = Color.Transparent
        cmdSYApply.Appearance.Font = New Font("Verdana", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmdSYApply.Appearance.Options.UseBackColor = True
        cmdSYApply.Appearance.Options.UseFont = True
        cmdSYApply.AppearanceHovered.Font = New Font("Verdana", 12.0!)
        cmdSYApply.AppearanceHovered.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdSYApply.AppearanceHovered.Options.UseFont = True
        cmdSYApply.AppearanceHovered.Options.UseForeColor = True
        cmdSYApply.AppearancePressed.Font = New Font("Verdana", 12.0!)
        cmdSYApply.AppearancePressed.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdSYApply.AppearancePressed.Options.UseFont = True
        cmdSYApply.AppearancePressed.Options.UseForeColor = True
        cmdSYApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdSYApply.ImageOptions.Image = CType(resources.GetObject("cmdSYApply.ImageOptions.Image"), System.Drawing.Image)
        cmdSYApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdSYApply.Location = New Point(59, 144)
        cmdSYApply.Name = "cmdSYApply"
        cmdSYApply.Size = New Size(100, 40)
        cmdSYApply.TabIndex = 396
        cmdSYApply.Text = "Apply"
        chkSY.Location = New Point(15, 86)
        chkSY.Name = "chkSY"
        chkSY.Properties.Appearance.Font = New Font("Verdana", 9.75!)
        chkSY.Properties.Appearance.Options.UseFont = True
        chkSY.Properties.Caption = "Set Not Explodable"
        chkSY.Size = New Size(180, 20)
        chkSY.TabIndex = 113
        Label55.AutoSize = True
        Label55.Font = New Font("Verdana", 9.75!)
        Label55.ImeMode = ImeMode.NoControl
        Label55.Location = New Point(8, 15)
        Label55.Name = "Label55"
        Label55.Size = New Size(102, 16)
        Label55.TabIndex = 112
        Label55.Text = "Symbol Name:"
        txtSY.CharacterOnly = True
        txtSY.EnterFocusColor = Color.LemonChiffon
        txtSY.EnterKey = False
        txtSY.Font = New Font("Verdana", 9.75!)
        txtSY.Location = New Point(15, 44)
        txtSY.Mandatory = False
        txtSY.MandatoryColor = Color.Empty
        txtSY.MaxLength = 25
    End Sub

End Class
