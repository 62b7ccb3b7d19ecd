Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
        Me.optPantCut2.TabIndex = 1
        Me.optPantCut2.TabStop = False
        Me.optPantCut2.Tag = "2"
        Me.optPantCut1.EditValue = True
        Me.optPantCut1.Location = New System.Drawing.Point(7, 8)
        Me.optPantCut1.Name = "optPantCut1"
        Me.optPantCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantCut1.Properties.Appearance.Options.UseFont = True
        Me.optPantCut1.Properties.Caption = "Slack Cut"
        Me.optPantCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPantCut1.Properties.RadioGroupIndex = 1
        Me.optPantCut1.Size = New System.Drawing.Size(104, 19)
        Me.optPantCut1.TabIndex = 0
        Me.optPantCut1.Tag = "1"
        Me.chkSquareCut.Location = New System.Drawing.Point(495, 260)
        Me.chkSquareCut.Name = "chkSquareCut"
        Me.chkSquareCut.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSquareCut.Properties.Appearance.Options.UseFont = True
        Me.chkSquareCut.Properties.Caption = "Square Cut"
        Me.chkSquareCut.Size = New System.Drawing.Size(118, 19)
        Me.chkSquareCut.TabIndex = 6
        Me.chkSquareCut.Visible = False
        Me.GroupControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl21.Appearance.Options.UseBackColor = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.XtraScrollableControl21)
        Me.GroupControl21.Location = New System.Drawing.Point(258, 13)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(204, 241)
        Me.GroupControl21.TabIndex = 49
        Me.GroupControl21.Text = "Settings"
        Me.XtraScrollableControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl21.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbPantFlare)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl23)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl24)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl21.Controls.Add(Me.LabelControl26)
        Me.XtraScrollableControl21.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl21.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl21.Name = "XtraScrollableControl21"
        Me.XtraScrollableControl21.Size = New System.Drawing.Size(200, 217)
        Me.XtraScrollableControl21.TabIndex = 0
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(25, 134)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(131, 2)
        Me.LabelControl16.TabIndex = 18
        Me.cmbCfExtension.Location = New System.Drawing.Point(122, 149)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCfExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfExtension.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfExtension.Properties.DropDownRows = 15
        Me.cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfExtension.Size = New System.Drawing.Size(62, 22)
        Me.cmbCfExtension.TabIndex = 35
        Me.cmbCbExtension.Location = New System.Drawing.Point(121, 179)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        Me.cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCbExtension.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbExtension.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbExtension.Properties.DropDownRows = 15
        Me.cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbExtension.Size = New System.Drawing.Size(63, 22)
        Me.cmbCbExtension.TabIndex = 30
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(15, 153)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(84, 14)
        Me.LabelControl20.TabIndex = 29
        Me.LabelControl20.Text = "Cf Extension:"
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(15, 183)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(88, 14)
        Me.LabelControl21.TabIndex = 24
        Me.LabelControl21.Text = "Cb Extension:"
        Me.cmbPantFlare.Location = New System.Drawing.Point(122, 93)
        Me.cmbPantFlare.Name = "cmbPantFlare"
        Me.cmbPantFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbPantFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantFlare.Properties.DropDownRows = 15
        Me.cmbPantFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantFlare.Size = New System.Drawing.Size(62, 22)
        Me.cmbPantFlare.TabIndex = 89
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(11, 41)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl23.TabIndex = 41
        Me.LabelControl23.Text = "Knee Width:"
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(9, 97)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl24.TabIndex = 88
        Me.LabelControl24.Text = "Pants Flare:"
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(11, 68)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl25.TabIndex = 42
        Me.LabelControl25.Text = "Knee Depth"
        Me.cmbWaistband.Location = New System.Drawing.Point(123, 9)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistband.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistband.Properties.DropDownRows = 15
        Me.cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistband.Size = New System.Drawing.Size(59, 22)
        Me.cmbWaistband.TabIndex = 85
        Me.cmbKneeWidth.Location = New System.Drawing.Point(123, 37)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeWidth.Properties.DropDownRows = 15
        Me.cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeWidth.Size = New System.Drawing.Size(59, 22)
        Me.cmbKneeWidth.TabIndex = 44
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(104, 14)
        Me.LabelControl26.TabIndex = 84
        Me.LabelControl26.Text = "Waistline Width:"
        Me.cmbKneeDepth.Location = New System.Drawing.Point(122, 64)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.DropDownRows = 15
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbKneeDepth.TabIndex = 45
        Me.grpBCrotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBCrotch.Appearance.Options.UseBackColor = True
        Me.grpBCrotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBCrotch.AppearanceCaption.Options.UseFont = True
        Me.grpBCrotch.Controls.Add(Me.XtraScrollableControl10)
        Me.grpBCrotch.Location = New System.Drawing.Point(479, 13)
        Me.grpBCrotch.Name = "grpBCrotch"
        Me.grpBCrotch.Size = New System.Drawing.Size(136, 72)
        Me.grpBCrotch.TabIndex = 48
        Me.grpBCrotch.Text = "Back Crotch"
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.chkWildCut)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(132, 48)
        Me.XtraScrollableControl10.TabIndex = 0
        Me.chkWildCut.Location = New System.Drawing.Point(8, 10)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWildCut.Properties.Appearance.Options.UseFont = True
        Me.chkWildCut.Properties.Caption = "Wild Cut"
        Me.chkWildCut.Size = New System.Drawing.Size(103, 19)
        Me.chkWildCut.TabIndex = 5
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 13)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(234, 379)
        Me.GroupControl2.TabIndex = 26
        Me.GroupControl2.Text = "Adjustments"
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbPantHemMove)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipShape)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbLowWaist)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCbDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCfDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl72)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl85)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsMove)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(230, 355)
        Me.XtraScrollableControl49.TabIndex = 0
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(13, 36)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(92, 14)
        Me.LabelControl11.TabIndex = 136
        Me.LabelControl11.Text = "Hemline Move:"
        Me.cmbPantHemMove.Location = New System.Drawing.Point(147, 33)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantHemMove.Properties.Appearance.Options.UseFont = True
        Me.cmbPantHemMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantHemMove.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantHemMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantHemMove.Properties.DropDownRows = 15
        Me.cmbPantHemMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantHemMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantHemMove.Size = New System.Drawing.Size(72, 22)
        Me.cmbPantHemMove.TabIndex = 135
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(24, 236)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(153, 2)
        Me.LabelControl2.TabIndex = 38
        Me.LabelControl54.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl54.Appearance.Options.UseBackColor = True
        Me.LabelControl54.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl54.Location = New System.Drawing.Point(24, 155)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(153, 2)
        Me.LabelControl54.TabIndex = 38
        Me.cmbHipDepth.Location = New System.Drawing.Point(147, 307)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(72, 22)
        Me.cmbHipDepth.TabIndex = 37
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(14, 310)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(67, 14)
        Me.LabelControl19.TabIndex = 36
        Me.LabelControl19.Text = "Hip Depth:"
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(148, 197)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbBCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.DropDownRows = 15
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(72, 22)
        Me.cmbBCrotchExt.TabIndex = 34
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(148, 170)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.DropDownRows = 15
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(72, 22)
        Me.cmbFCrotchExt.TabIndex = 33
        Me.cmbHipShape.Location = New System.Drawing.Point(148, 279)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipShape.Properties.Appearance.Options.UseFont = True
        Me.cmbHipShape.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipShape.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipShape.Properties.DropDownRows = 15
        Me.cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipShape.Size = New System.Drawing.Size(72, 22)
        Me.cmbHipShape.TabIndex = 32
        Me.cmbSsDrop.Location = New System.Drawing.Point(148, 118)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.DropDownRows = 15
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(72, 22)
        Me.cmbSsDrop.TabIndex = 32
        Me.cmbLowWaist.Location = New System.Drawing.Point(148, 251)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.DropDownRows = 15
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(72, 22)
        Me.cmbLowWaist.TabIndex = 31
        Me.cmbCbDrop.Location = New System.Drawing.Point(148, 90)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCbDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbDrop.Properties.DropDownRows = 15
        Me.cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbDrop.Size = New System.Drawing.Size(72, 22)
        Me.cmbCbDrop.TabIndex = 31
        Me.cmbCfDrop.Location = New System.Drawing.Point(148, 63)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCfDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfDrop.Properties.DropDownRows = 15
        Me.cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfDrop.Size = New System.Drawing.Size(72, 22)
        Me.cmbCfDrop.TabIndex = 30
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(15, 200)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(103, 14)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Back Crotch Ext:"
        Me.LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl72.Appearance.Options.UseFont = True
        Me.LabelControl72.Location = New System.Drawing.Point(15, 282)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(69, 14)
        Me.LabelControl72.TabIndex = 26
        Me.LabelControl72.Text = "Hip Shape:"
        Me.LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl73.Appearance.Options.UseFont = True
        Me.LabelControl73.Location = New System.Drawing.Point(15, 173)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(107, 14)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Front Crotch Ext:"
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(13, 253)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(134, 14)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Waist Circumference:"
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(15, 121)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(107, 14)
        Me.LabelControl85.TabIndex = 26
        Me.LabelControl85.Text = "Side/Waist Drop:"
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(15, 93)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(97, 14)
        Me.LabelControl87.TabIndex = 25
        Me.LabelControl87.Text = "Cb/Waist Drop:"
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(14, 66)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(93, 14)
        Me.LabelControl88.TabIndex = 24
        Me.LabelControl88.Text = "Cf/Waist Drop:"
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.Location = New System.Drawing.Point(13, 9)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(103, 14)
        Me.LabelControl89.TabIndex = 23
        Me.LabelControl89.Text = "Sideseam Move:"
        Me.cmbSsMove.Location = New System.Drawing.Point(147, 6)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsMove.Properties.Appearance.Options.UseFont = True
        Me.cmbSsMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsMove.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsMove.Properties.DropDownRows = 15
        Me.cmbSsMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsMove.Size = New System.Drawing.Size(72, 22)
        Me.cmbSsMove.TabIndex = 22
        Me.tabHemline.Controls.Add(Me.GroupControl6)
        Me.tabHemline.Controls.Add(Me.GroupControl9)
        Me.tabHemline.ImageOptions.Image = CType(resources.GetObject("tabHemline.ImageOptions.Image"), System.Drawing.Image)
        Me.tabHemline.Name = "tabHemline"
        Me.tabHemline.Size = New System.Drawing.Size(746, 554)
        Me.tabHemline.Text = "Hems/Lengths"
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl8)
        Me.GroupControl6.Location = New System.Drawing.Point(17, 26)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(272, 208)
        Me.GroupControl6.TabIndex = 14
        Me.GroupControl6.Text = "Sleeve Length/Hem Settings"
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.optSlvLength4)
        Me.XtraScrollableControl8.Controls.Add(Me.Label7)
        Me.XtraScrollableControl8.Controls.Add(Me.optSlvLength3)
        Me.XtraScrollableControl8.Controls.Add(Me.optSlvLength2)
        Me.XtraScrollableControl8.Controls.Add(Me.Label8)
        Me.XtraScrollableControl8.Controls.Add(Me.optSlvLength1)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveThreeHem)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveElbowHem)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveShortHem)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveWristHem)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveWrist)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveThree)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveElbowLen)
        Me.XtraScrollableControl8.Controls.Add(Me.cmbSleeveShort)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(268, 184)
        Me.XtraScrollableControl8.TabIndex = 0
        Me.optSlvLength4.Location = New System.Drawing.Point(12, 144)
        Me.optSlvLength4.Name = "optSlvLength4"
        Me.optSlvLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength4.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength4.Properties.Caption = "Wrist"
        Me.optSlvLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength4.Properties.RadioGroupIndex = 1
        Me.optSlvLength4.Size = New System.Drawing.Size(64, 19)
        Me.optSlvLength4.TabIndex = 6
        Me.optSlvLength4.TabStop = False
        Me.optSlvLength4.Tag = "4"
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(185, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 30)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Hem Circum:"
        Me.optSlvLength3.Location = New System.Drawing.Point(12, 112)
        Me.optSlvLength3.Name = "optSlvLength3"
        Me.optSlvLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength3.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength3.Properties.Caption = "Three Qtr"
        Me.optSlvLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength3.Properties.RadioGroupIndex = 1
        Me.optSlvLength3.Size = New System.Drawing.Size(79, 19)
        Me.optSlvLength3.TabIndex = 2
        Me.optSlvLength3.TabStop = False
        Me.optSlvLength3.Tag = "3"
        Me.optSlvLength2.Location = New System.Drawing.Point(13, 82)
        Me.optSlvLength2.Name = "optSlvLength2"
        Me.optSlvLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength2.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength2.Properties.Caption = "Elbow"
        Me.optSlvLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength2.Properties.RadioGroupIndex = 1
        Me.optSlvLength2.Size = New System.Drawing.Size(63, 19)
        Me.optSlvLength2.TabIndex = 1
        Me.optSlvLength2.TabStop = False
        Me.optSlvLength2.Tag = "2"
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(100, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 30)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Underarm Length:"
        Me.optSlvLength1.Location = New System.Drawing.Point(13, 51)
        Me.optSlvLength1.Name = "optSlvLength1"
        Me.optSlvLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSlvLength1.Properties.Appearance.Options.UseFont = True
        Me.optSlvLength1.Properties.Caption = "Short"
        Me.optSlvLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSlvLength1.Properties.RadioGroupIndex = 1
        Me.optSlvLength1.Size = New System.Drawing.Size(63, 19)
        Me.optSlvLength1.TabIndex = 0
        Me.optSlvLength1.TabStop = False
        Me.optSlvLength1.Tag = "1"
    End Sub

End Class
