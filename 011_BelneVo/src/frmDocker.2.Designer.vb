Partial Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocker))
        optFD1.Appearance.BackColor = System.Drawing.Color.Transparent
        optFD1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        optFD1.Appearance.Options.UseBackColor = True
        optFD1.Appearance.Options.UseFont = True
        optFD1.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD1.AppearanceHovered.Options.UseForeColor = True
        optFD1.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD1.AppearancePressed.Options.UseForeColor = True
        optFD1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        optFD1.GroupIndex = 8
        optFD1.ImageOptions.Image = CType(resources.GetObject("optFD1.ImageOptions.Image"), System.Drawing.Image)
        optFD1.Location = New System.Drawing.Point(23, 146)
        optFD1.Name = "optFD1"
        optFD1.Size = New System.Drawing.Size(42, 42)
        optFD1.TabIndex = 280
        optFD1.TabStop = False
        optFD1.Tag = "1"
        '
        'optFD3
        '
        optFD3.Appearance.BackColor = System.Drawing.Color.Transparent
        optFD3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        optFD3.Appearance.Options.UseBackColor = True
        optFD3.Appearance.Options.UseFont = True
        optFD3.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD3.AppearanceHovered.Options.UseForeColor = True
        optFD3.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD3.AppearancePressed.Options.UseForeColor = True
        optFD3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        optFD3.GroupIndex = 8
        optFD3.ImageOptions.Image = CType(resources.GetObject("optFD3.ImageOptions.Image"), System.Drawing.Image)
        optFD3.Location = New System.Drawing.Point(23, 245)
        optFD3.Name = "optFD3"
        optFD3.Size = New System.Drawing.Size(42, 42)
        optFD3.TabIndex = 279
        optFD3.TabStop = False
        optFD3.Tag = "3"
        '
        'optFD0
        '
        optFD0.Appearance.BackColor = System.Drawing.Color.Transparent
        optFD0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        optFD0.Appearance.Options.UseBackColor = True
        optFD0.Appearance.Options.UseFont = True
        optFD0.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD0.AppearanceHovered.Options.UseForeColor = True
        optFD0.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        optFD0.AppearancePressed.Options.UseForeColor = True
        optFD0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        optFD0.GroupIndex = 8
        optFD0.ImageOptions.Image = CType(resources.GetObject("optFD0.ImageOptions.Image"), System.Drawing.Image)
        optFD0.Location = New System.Drawing.Point(23, 94)
        optFD0.Name = "optFD0"
        optFD0.Size = New System.Drawing.Size(42, 42)
        optFD0.TabIndex = 278
        optFD0.TabStop = False
        optFD0.Tag = "0"
        '
        'Label99
        '
        Label99.AutoSize = True
        Label99.Font = New System.Drawing.Font("Verdana", 9.75!)
        Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label99.Location = New System.Drawing.Point(19, 13)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(65, 16)
        Label99.TabIndex = 277
        Label99.Text = "Distance"
        '
        'lblFDUnits
        '
        lblFDUnits.AutoSize = True
        lblFDUnits.Font = New System.Drawing.Font("Verdana", 9.75!)
        lblFDUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblFDUnits.Location = New System.Drawing.Point(108, 48)
        lblFDUnits.Name = "lblFDUnits"
        lblFDUnits.Size = New System.Drawing.Size(26, 16)
        lblFDUnits.TabIndex = 276
        lblFDUnits.Text = "ins"
        '
        'txtFD
        '
        txtFD.CharacterOnly = False
        txtFD.EnterFocusColor = System.Drawing.Color.LemonChiffon
        txtFD.EnterKey = False
        txtFD.Font = New System.Drawing.Font("Verdana", 9.75!)
        txtFD.Location = New System.Drawing.Point(48, 45)
        txtFD.Mandatory = False
        txtFD.MandatoryColor = System.Drawing.Color.Empty
        txtFD.Name = "txtFD"
        txtFD.NumericOnly = True
        txtFD.ReplaceApostrophe = False
        txtFD.ReplaceChar = False
        txtFD.ReplacePeriod = False
        txtFD.SelectAllText = False
        txtFD.Size = New System.Drawing.Size(54, 23)
        txtFD.TabIndex = 275
        txtFD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl16
        '
        LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl16.Appearance.Options.UseBackColor = True
        LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl16.Location = New System.Drawing.Point(22, 299)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New System.Drawing.Size(115, 2)
        LabelControl16.TabIndex = 110
        '
        'fraDT
        '
        fraDT.Appearance.BackColor = System.Drawing.Color.White
        fraDT.Appearance.Options.UseBackColor = True
        fraDT.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        fraDT.AppearanceCaption.Options.UseFont = True
        fraDT.Controls.Add(XtraScrollableControl25)
        fraDT.Location = New System.Drawing.Point(395, 4)
        fraDT.Name = "fraDT"
        fraDT.Size = New System.Drawing.Size(194, 254)
        fraDT.TabIndex = 219
        fraDT.Text = "Dart Transfer"
        fraDT.Visible = False
        '
        'XtraScrollableControl25
        '
        XtraScrollableControl25.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl25.Appearance.Options.UseBackColor = True
        XtraScrollableControl25.Controls.Add(PictureEdit3)
        XtraScrollableControl25.Controls.Add(PictureEdit4)
        XtraScrollableControl25.Controls.Add(cmdDTApply)
        XtraScrollableControl25.Controls.Add(Label12)
        XtraScrollableControl25.Controls.Add(txtDT)
        XtraScrollableControl25.Controls.Add(Label11)
        XtraScrollableControl25.Controls.Add(optDT1)
        XtraScrollableControl25.Controls.Add(optDT0)
        XtraScrollableControl25.Controls.Add(LabelControl28)
        XtraScrollableControl25.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl25.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl25.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl25.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl25.Name = "XtraScrollableControl25"
        XtraScrollableControl25.Size = New System.Drawing.Size(190, 229)
        XtraScrollableControl25.TabIndex = 0
        '
        'PictureEdit3
        '
        PictureEdit3.EditValue = CType(resources.GetObject("PictureEdit3.EditValue"), Object)
        PictureEdit3.Location = New System.Drawing.Point(144, 100)
        PictureEdit3.Name = "PictureEdit3"
        PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit3.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        PictureEdit3.Size = New System.Drawing.Size(32, 32)
        PictureEdit3.TabIndex = 400
        '
        'PictureEdit4
        '
        PictureEdit4.EditValue = CType(resources.GetObject("PictureEdit4.EditValue"), Object)
        PictureEdit4.Location = New System.Drawing.Point(144, 58)
        PictureEdit4.Name = "PictureEdit4"
        PictureEdit4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit4.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        PictureEdit4.Size = New System.Drawing.Size(32, 32)
        PictureEdit4.TabIndex = 399
        '
        'cmdDTApply
        '
        cmdDTApply.Appearance.BackColor = System.Drawing.Color.Transparent
        cmdDTApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdDTApply.Appearance.Options.UseBackColor = True
        cmdDTApply.Appearance.Options.UseFont = True
        cmdDTApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdDTApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdDTApply.AppearanceHovered.Options.UseFont = True
        cmdDTApply.AppearanceHovered.Options.UseForeColor = True
        cmdDTApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdDTApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdDTApply.AppearancePressed.Options.UseFont = True
        cmdDTApply.AppearancePressed.Options.UseForeColor = True
        cmdDTApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdDTApply.ImageOptions.Image = CType(resources.GetObject("cmdDTApply.ImageOptions.Image"), System.Drawing.Image)
        cmdDTApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdDTApply.Location = New System.Drawing.Point(47, 166)
        cmdDTApply.Name = "cmdDTApply"
        cmdDTApply.Size = New System.Drawing.Size(100, 40)
        cmdDTApply.TabIndex = 396
        cmdDTApply.Text = "Apply"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label12.Location = New System.Drawing.Point(151, 17)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(21, 16)
        Label12.TabIndex = 119
        Label12.Text = "%"
        '
        'txtDT
        '
        txtDT.CharacterOnly = False
        txtDT.EnterFocusColor = System.Drawing.Color.LemonChiffon
        txtDT.EnterKey = False
        txtDT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDT.Location = New System.Drawing.Point(111, 13)
        txtDT.Mandatory = False
        txtDT.MandatoryColor = System.Drawing.Color.Empty
        txtDT.Name = "txtDT"
        txtDT.NumericOnly = True
        txtDT.ReplaceApostrophe = False
        txtDT.ReplaceChar = False
        txtDT.ReplacePeriod = False
        txtDT.SelectAllText = False
        txtDT.Size = New System.Drawing.Size(36, 23)
        txtDT.TabIndex = 118
        txtDT.Text = "100"
        txtDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label11.Location = New System.Drawing.Point(12, 9)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(79, 36)
        Label11.TabIndex = 117
        Label11.Text = "Percent to Transfer:"
        '
        'optDT1
        '
        optDT1.Location = New System.Drawing.Point(19, 106)
        optDT1.Name = "optDT1"
        optDT1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optDT1.Properties.Appearance.Options.UseFont = True
        optDT1.Properties.Caption = "Clockwise"
        optDT1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optDT1.Properties.RadioGroupIndex = 1
        optDT1.Size = New System.Drawing.Size(110, 20)
        optDT1.TabIndex = 114
        optDT1.TabStop = False
        optDT1.Tag = "1"
        '
        'optDT0
        '
        optDT0.Location = New System.Drawing.Point(19, 64)
        optDT0.Name = "optDT0"
        optDT0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optDT0.Properties.Appearance.Options.UseFont = True
        optDT0.Properties.Caption = "CtnClockwise"
        optDT0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optDT0.Properties.RadioGroupIndex = 1
        optDT0.Size = New System.Drawing.Size(129, 20)
        optDT0.TabIndex = 113
        optDT0.TabStop = False
        optDT0.Tag = "0"
        '
        'LabelControl28
        '
        LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl28.Appearance.Options.UseBackColor = True
        LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl28.Location = New System.Drawing.Point(31, 144)
        LabelControl28.Name = "LabelControl28"
        LabelControl28.Size = New System.Drawing.Size(130, 2)
        LabelControl28.TabIndex = 110
        '
        'fraOF
        '
        fraOF.Appearance.BackColor = System.Drawing.Color.White
        fraOF.Appearance.Options.UseBackColor = True
        fraOF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        fraOF.AppearanceCaption.Options.UseFont = True
        fraOF.Controls.Add(XtraScrollableControl34)
        fraOF.Location = New System.Drawing.Point(220, 4)
        fraOF.Name = "fraOF"
        fraOF.Size = New System.Drawing.Size(166, 597)
        fraOF.TabIndex = 221
        fraOF.Text = "Offset"
        fraOF.Visible = False
        '
        'XtraScrollableControl34
        '
        XtraScrollableControl34.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl34.Appearance.Options.UseBackColor = True
        XtraScrollableControl34.Controls.Add(cboOFStyle)
        XtraScrollableControl34.Controls.Add(cboOFColorEdit)
        XtraScrollableControl34.Controls.Add(Label18)
        XtraScrollableControl34.Controls.Add(cboOFType)
        XtraScrollableControl34.Controls.Add(Label49)
        XtraScrollableControl34.Controls.Add(Label62)
        XtraScrollableControl34.Controls.Add(LabelControl12)
        XtraScrollableControl34.Controls.Add(cmdOFApply)
        XtraScrollableControl34.Controls.Add(Label78)
        XtraScrollableControl34.Controls.Add(lblOF6)
        XtraScrollableControl34.Controls.Add(lblOF5)
        XtraScrollableControl34.Controls.Add(lblOF4)
        XtraScrollableControl34.Controls.Add(lblOF3)
        XtraScrollableControl34.Controls.Add(lblOF2)
        XtraScrollableControl34.Controls.Add(lblOF1)
        XtraScrollableControl34.Controls.Add(lblOF0)
        XtraScrollableControl34.Controls.Add(chkOF4)
        XtraScrollableControl34.Controls.Add(chkOF7)
        XtraScrollableControl34.Controls.Add(chkOF6)
        XtraScrollableControl34.Controls.Add(chkOF5)
        XtraScrollableControl34.Controls.Add(chkOF3)
        XtraScrollableControl34.Controls.Add(chkOF2)
        XtraScrollableControl34.Controls.Add(chkOF1)
        XtraScrollableControl34.Controls.Add(chkOF0)
        XtraScrollableControl34.Controls.Add(Label21)
        XtraScrollableControl34.Controls.Add(lblOFUnits)
        XtraScrollableControl34.Controls.Add(txtOF)
        XtraScrollableControl34.Controls.Add(LabelControl36)
        XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl34.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl34.Name = "XtraScrollableControl34"
        XtraScrollableControl34.Size = New System.Drawing.Size(162, 572)
        XtraScrollableControl34.TabIndex = 0
        '
        'cboOFStyle
        '
        cboOFStyle.Location = New System.Drawing.Point(14, 451)
        cboOFStyle.Name = "cboOFStyle"
        cboOFStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboOFStyle.Properties.Appearance.Options.UseFont = True
        cboOFStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboOFStyle.Properties.AppearanceDropDown.Options.UseFont = True
        cboOFStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboOFStyle.Properties.DropDownRows = 15
        cboOFStyle.Size = New System.Drawing.Size(127, 22)
        cboOFStyle.TabIndex = 403
        '
        'cboOFColorEdit
        '
        cboOFColorEdit.EditValue = System.Drawing.Color.Empty
        cboOFColorEdit.Location = New System.Drawing.Point(14, 390)
        cboOFColorEdit.Name = "cboOFColorEdit"
        cboOFColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboOFColorEdit.Properties.Appearance.Options.UseFont = True
        cboOFColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboOFColorEdit.Properties.ShowSystemColors = False
        cboOFColorEdit.Size = New System.Drawing.Size(127, 22)
        cboOFColorEdit.TabIndex = 402
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label18.Location = New System.Drawing.Point(9, 366)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(96, 16)
        Label18.TabIndex = 401
        Label18.Text = "Object Color:"
        '
        'cboOFType
        '
        cboOFType.Location = New System.Drawing.Point(14, 331)
        cboOFType.Name = "cboOFType"
        cboOFType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboOFType.Properties.Appearance.Options.UseFont = True
        cboOFType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboOFType.Properties.AppearanceDropDown.Options.UseFont = True
        cboOFType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboOFType.Properties.DropDownRows = 15
        cboOFType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sew Lines", 0, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Lines", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Internal Lines", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Outs", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dart Legs", 4, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grainlines", 5, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Mirror Lines", 6, 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Foldlines", "10", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bias Grainline", "11", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grade Ref Lines", 7, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Stripe Lines", 8, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Plaid Lines", 9, 9)})
        cboOFType.Size = New System.Drawing.Size(127, 22)
        cboOFType.TabIndex = 398
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label49.Location = New System.Drawing.Point(9, 308)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(95, 16)
        Label49.TabIndex = 400
        Label49.Text = "Object Type:"
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.BackColor = System.Drawing.Color.Transparent
        Label62.Cursor = System.Windows.Forms.Cursors.Default
        Label62.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label62.Location = New System.Drawing.Point(9, 425)
        Label62.Name = "Label62"
        Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label62.Size = New System.Drawing.Size(97, 16)
        Label62.TabIndex = 399
        Label62.Text = "Object Style:"
        '
        'LabelControl12
        '
        LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl12.Appearance.Options.UseBackColor = True
        LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl12.Location = New System.Drawing.Point(23, 499)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New System.Drawing.Size(115, 2)
        LabelControl12.TabIndex = 397
        '
        'cmdOFApply
        '
        cmdOFApply.Appearance.BackColor = System.Drawing.Color.Transparent
        cmdOFApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdOFApply.Appearance.Options.UseBackColor = True
        cmdOFApply.Appearance.Options.UseFont = True
        cmdOFApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdOFApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdOFApply.AppearanceHovered.Options.UseFont = True
        cmdOFApply.AppearanceHovered.Options.UseForeColor = True
        cmdOFApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdOFApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdOFApply.AppearancePressed.Options.UseFont = True
        cmdOFApply.AppearancePressed.Options.UseForeColor = True
        cmdOFApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdOFApply.ImageOptions.Image = CType(resources.GetObject("cmdOFApply.ImageOptions.Image"), System.Drawing.Image)
        cmdOFApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdOFApply.Location = New System.Drawing.Point(34, 512)
        cmdOFApply.Name = "cmdOFApply"
        cmdOFApply.Size = New System.Drawing.Size(100, 40)
        cmdOFApply.TabIndex = 396
        cmdOFApply.Text = "Apply"
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label78.Location = New System.Drawing.Point(68, 234)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(26, 16)
        Label78.TabIndex = 349
        Label78.Text = "OR"
        '
        'lblOF6
        '
        lblOF6.AutoSize = True
        lblOF6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF6.Location = New System.Drawing.Point(110, 188)
        lblOF6.Name = "lblOF6"
        lblOF6.Size = New System.Drawing.Size(30, 16)
        lblOF6.TabIndex = 344
        lblOF6.Text = "7/8"
        '
        'lblOF5
        '
        lblOF5.AutoSize = True
        lblOF5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF5.Location = New System.Drawing.Point(110, 165)
        lblOF5.Name = "lblOF5"
        lblOF5.Size = New System.Drawing.Size(30, 16)
        lblOF5.TabIndex = 343
        lblOF5.Text = "3/4"
        '
        'lblOF4
        '
        lblOF4.AutoSize = True
        lblOF4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF4.Location = New System.Drawing.Point(110, 141)
        lblOF4.Name = "lblOF4"
        lblOF4.Size = New System.Drawing.Size(30, 16)
        lblOF4.TabIndex = 342
        lblOF4.Text = "5/8"
        '
        'lblOF3
        '
        lblOF3.AutoSize = True
        lblOF3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF3.Location = New System.Drawing.Point(110, 118)
        lblOF3.Name = "lblOF3"
        lblOF3.Size = New System.Drawing.Size(30, 16)
        lblOF3.TabIndex = 345
        lblOF3.Text = "1/2"
        '
        'lblOF2
        '
        lblOF2.AutoSize = True
        lblOF2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF2.Location = New System.Drawing.Point(110, 94)
        lblOF2.Name = "lblOF2"
        lblOF2.Size = New System.Drawing.Size(30, 16)
        lblOF2.TabIndex = 348
        lblOF2.Text = "3/8"
        '
        'lblOF1
        '
        lblOF1.AutoSize = True
        lblOF1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF1.Location = New System.Drawing.Point(110, 70)
        lblOF1.Name = "lblOF1"
        lblOF1.Size = New System.Drawing.Size(30, 16)
        lblOF1.TabIndex = 347
        lblOF1.Text = "1/4"
        '
        'lblOF0
        '
        lblOF0.AutoSize = True
        lblOF0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOF0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOF0.Location = New System.Drawing.Point(110, 46)
        lblOF0.Name = "lblOF0"
        lblOF0.Size = New System.Drawing.Size(30, 16)
        lblOF0.TabIndex = 346
        lblOF0.Text = "1/8"
        '
        'chkOF4
        '
        chkOF4.Location = New System.Drawing.Point(32, 138)
        chkOF4.Name = "chkOF4"
        chkOF4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF4.Properties.Appearance.Options.UseFont = True
        chkOF4.Properties.Caption = "0.625"
        chkOF4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF4.Properties.RadioGroupIndex = 1
        chkOF4.Size = New System.Drawing.Size(59, 20)
        chkOF4.TabIndex = 341
        chkOF4.TabStop = False
        chkOF4.Tag = "4"
        '
        'chkOF7
        '
        chkOF7.Location = New System.Drawing.Point(32, 209)
        chkOF7.Name = "chkOF7"
        chkOF7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF7.Properties.Appearance.Options.UseFont = True
        chkOF7.Properties.Caption = "1"
        chkOF7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF7.Properties.RadioGroupIndex = 1
        chkOF7.Size = New System.Drawing.Size(59, 20)
        chkOF7.TabIndex = 338
        chkOF7.TabStop = False
        chkOF7.Tag = "7"
        '
        'chkOF6
        '
        chkOF6.Location = New System.Drawing.Point(32, 185)
        chkOF6.Name = "chkOF6"
        chkOF6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF6.Properties.Appearance.Options.UseFont = True
        chkOF6.Properties.Caption = "0.875"
        chkOF6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF6.Properties.RadioGroupIndex = 1
        chkOF6.Size = New System.Drawing.Size(59, 20)
        chkOF6.TabIndex = 339
        chkOF6.TabStop = False
        chkOF6.Tag = "6"
        '
        'chkOF5
        '
        chkOF5.Location = New System.Drawing.Point(32, 162)
        chkOF5.Name = "chkOF5"
        chkOF5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF5.Properties.Appearance.Options.UseFont = True
        chkOF5.Properties.Caption = "0.75"
        chkOF5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF5.Properties.RadioGroupIndex = 1
        chkOF5.Size = New System.Drawing.Size(59, 20)
        chkOF5.TabIndex = 340
        chkOF5.TabStop = False
        chkOF5.Tag = "5"
        '
        'chkOF3
        '
        chkOF3.Location = New System.Drawing.Point(32, 115)
        chkOF3.Name = "chkOF3"
        chkOF3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF3.Properties.Appearance.Options.UseFont = True
        chkOF3.Properties.Caption = "0.5"
        chkOF3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF3.Properties.RadioGroupIndex = 1
        chkOF3.Size = New System.Drawing.Size(59, 20)
        chkOF3.TabIndex = 337
        chkOF3.TabStop = False
        chkOF3.Tag = "3"
        '
        'chkOF2
        '
        chkOF2.Location = New System.Drawing.Point(32, 91)
        chkOF2.Name = "chkOF2"
        chkOF2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF2.Properties.Appearance.Options.UseFont = True
        chkOF2.Properties.Caption = "0.375"
        chkOF2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF2.Properties.RadioGroupIndex = 1
        chkOF2.Size = New System.Drawing.Size(59, 20)
        chkOF2.TabIndex = 336
        chkOF2.TabStop = False
        chkOF2.Tag = "2"
        '
        'chkOF1
        '
        chkOF1.Location = New System.Drawing.Point(32, 67)
        chkOF1.Name = "chkOF1"
        chkOF1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF1.Properties.Appearance.Options.UseFont = True
        chkOF1.Properties.Caption = "0.25"
        chkOF1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF1.Properties.RadioGroupIndex = 1
        chkOF1.Size = New System.Drawing.Size(59, 20)
        chkOF1.TabIndex = 335
        chkOF1.TabStop = False
        chkOF1.Tag = "1"
        '
        'chkOF0
        '
        chkOF0.Location = New System.Drawing.Point(32, 43)
        chkOF0.Name = "chkOF0"
        chkOF0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkOF0.Properties.Appearance.Options.UseFont = True
        chkOF0.Properties.Caption = "0.125"
        chkOF0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        chkOF0.Properties.RadioGroupIndex = 1
        chkOF0.Size = New System.Drawing.Size(59, 20)
        chkOF0.TabIndex = 334
        chkOF0.TabStop = False
        chkOF0.Tag = "0"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label21.Location = New System.Drawing.Point(10, 14)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(65, 16)
        Label21.TabIndex = 333
        Label21.Text = "Distance"
        '
        'lblOFUnits
        '
        lblOFUnits.AutoSize = True
        lblOFUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOFUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblOFUnits.Location = New System.Drawing.Point(107, 264)
        lblOFUnits.Name = "lblOFUnits"
        lblOFUnits.Size = New System.Drawing.Size(26, 16)
        lblOFUnits.TabIndex = 113
        lblOFUnits.Text = "ins"
        '
        'txtOF
        '
        txtOF.CharacterOnly = False
        txtOF.EnterFocusColor = System.Drawing.Color.LemonChiffon
        txtOF.EnterKey = False
        txtOF.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtOF.Location = New System.Drawing.Point(42, 259)
        txtOF.Mandatory = False
        txtOF.MandatoryColor = System.Drawing.Color.Empty
        txtOF.Name = "txtOF"
        txtOF.NumericOnly = True
        txtOF.ReplaceApostrophe = False
        txtOF.ReplaceChar = False
        txtOF.ReplacePeriod = False
        txtOF.SelectAllText = False
        txtOF.Size = New System.Drawing.Size(62, 23)
        txtOF.TabIndex = 111
        txtOF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl36
        '
        LabelControl36.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl36.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl36.Appearance.Options.UseBackColor = True
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl36.Location = New System.Drawing.Point(22, 296)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New System.Drawing.Size(115, 2)
        LabelControl36.TabIndex = 110
        '
        'fraSQ
        '
        fraSQ.Appearance.BackColor = System.Drawing.Color.White
        fraSQ.Appearance.Options.UseBackColor = True
        fraSQ.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fraSQ.AppearanceCaption.Options.UseFont = True
        fraSQ.Controls.Add(XtraScrollableControl30)
        fraSQ.Location = New System.Drawing.Point(12, 469)
        fraSQ.Name = "fraSQ"
        fraSQ.Size = New System.Drawing.Size(159, 224)
        fraSQ.TabIndex = 220
        fraSQ.Text = "Square Line"
        fraSQ.Visible = False
        '
        'XtraScrollableControl30
        '
        XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl30.Appearance.Options.UseBackColor = True
        XtraScrollableControl30.Controls.Add(btnSQFlip)
        XtraScrollableControl30.Controls.Add(cmdSQApply)
        XtraScrollableControl30.Controls.Add(lblSQUnits)
        XtraScrollableControl30.Controls.Add(txtSQ)
        XtraScrollableControl30.Controls.Add(LabelControl33)
        XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl30.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl30.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl30.Name = "XtraScrollableControl30"
        XtraScrollableControl30.Size = New System.Drawing.Size(155, 199)
        XtraScrollableControl30.TabIndex = 0
        '
        'btnSQFlip
        '
        btnSQFlip.Appearance.BackColor = System.Drawing.Color.Transparent
        btnSQFlip.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnSQFlip.Appearance.Options.UseBackColor = True
        btnSQFlip.Appearance.Options.UseFont = True
        btnSQFlip.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        btnSQFlip.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnSQFlip.AppearanceHovered.Options.UseFont = True
        btnSQFlip.AppearanceHovered.Options.UseForeColor = True
        btnSQFlip.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        btnSQFlip.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        btnSQFlip.AppearancePressed.Options.UseFont = True
        btnSQFlip.AppearancePressed.Options.UseForeColor = True
        btnSQFlip.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnSQFlip.ImageOptions.Image = CType(resources.GetObject("btnSQFlip.ImageOptions.Image"), System.Drawing.Image)
        btnSQFlip.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        btnSQFlip.Location = New System.Drawing.Point(23, 140)
        btnSQFlip.Name = "btnSQFlip"
        btnSQFlip.Size = New System.Drawing.Size(100, 40)
        btnSQFlip.TabIndex = 398
        btnSQFlip.Text = "Flip"
        '
        'cmdSQApply
        '
        cmdSQApply.Appearance.BackColor = System.Drawing.Color.Transparent
        cmdSQApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdSQApply.Appearance.Options.UseBackColor = True
        cmdSQApply.Appearance.Options.UseFont = True
        cmdSQApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdSQApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdSQApply.AppearanceHovered.Options.UseFont = True
        cmdSQApply.AppearanceHovered.Options.UseForeColor = True
        cmdSQApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        cmdSQApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cmdSQApply.AppearancePressed.Options.UseFont = True
        cmdSQApply.AppearancePressed.Options.UseForeColor = True
        cmdSQApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        cmdSQApply.ImageOptions.Image = CType(resources.GetObject("cmdSQApply.ImageOptions.Image"), System.Drawing.Image)
        cmdSQApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        cmdSQApply.Location = New System.Drawing.Point(24, 86)
        cmdSQApply.Name = "cmdSQApply"
        cmdSQApply.Size = New System.Drawing.Size(100, 40)
        cmdSQApply.TabIndex = 396
        cmdSQApply.Text = "Apply"
        '
        'lblSQUnits
        '
        lblSQUnits.AutoSize = True
        lblSQUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSQUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lblSQUnits.Location = New System.Drawing.Point(97, 24)
        lblSQUnits.Name = "lblSQUnits"
        lblSQUnits.Size = New System.Drawing.Size(26, 16)
        lblSQUnits.TabIndex = 112
        lblSQUnits.Text = "ins"
        '
        'txtSQ
        '
        txtSQ.AcceptsReturn = True
        txtSQ.CharacterOnly = False
        txtSQ.EnterFocusColor = System.Drawing.Color.LemonChiffon
        txtSQ.EnterKey = False
        txtSQ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSQ.Location = New System.Drawing.Point(31, 20)
        txtSQ.Mandatory = False
        txtSQ.MandatoryColor = System.Drawing.Color.Empty
        txtSQ.Name = "txtSQ"
        txtSQ.NumericOnly = True
        txtSQ.ReplaceApostrophe = False
        txtSQ.ReplaceChar = False
        txtSQ.ReplacePeriod = False
        txtSQ.SelectAllText = False
        txtSQ.Size = New System.Drawing.Size(60, 23)
        txtSQ.TabIndex = 111
        txtSQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelControl33
        '
        LabelControl33.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl33.Appearance.Options.UseBackColor = True
        LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl33.Location = New System.Drawing.Point(7, 69)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(130, 2)
        LabelControl33.TabIndex = 110
        '
        'fraSV
        '
        fraSV.Appearance.BackColor = System.Drawing.Color.White
        fraSV.Appearance.Options.UseBackColor = True
        fraSV.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        fraSV.AppearanceCaption.Options.UseFont = True
        fraSV.Controls.Add(XtraScrollableControl11)
        fraSV.Location = New System.Drawing.Point(395, 474)
        fraSV.Name = "fraSV"
        fraSV.Size = New System.Drawing.Size(190, 306)
        fraSV.TabIndex = 225
        fraSV.Text = "Slash/Pivot"
        '
        'XtraScrollableControl11
        '
        XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl11.Appearance.Options.UseBackColor = True
        XtraScrollableControl11.Controls.Add(PictureEdit5)
        XtraScrollableControl11.Controls.Add(PictureEdit6)
        XtraScrollableControl11.Controls.Add(cmdSVApply)
        XtraScrollableControl11.Controls.Add(optSV1)
        XtraScrollableControl11.Controls.Add(optSV0)
        XtraScrollableControl11.Controls.Add(LabelControl14)
        XtraScrollableControl11.Controls.Add(Label24)
        XtraScrollableControl11.Controls.Add(lblSVUnits)
    End Sub


End Class
