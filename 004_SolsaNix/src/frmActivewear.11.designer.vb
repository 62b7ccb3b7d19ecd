Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        LabelControl79.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New Point(17, 95)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New Size(70, 16)
        LabelControl79.TabIndex = 60
        LabelControl79.Text = "Hip Depth:"
        LabelControl83.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.Location = New Point(17, 39)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New Size(38, 16)
        LabelControl83.TabIndex = 141
        LabelControl83.Text = "Flare:"
        cmbLength.Location = New Point(133, 9)
        cmbLength.Name = "cmbLength"
        cmbLength.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbLength.Properties.Appearance.Options.UseFont = True
        cmbLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLength.Properties.DropDownRows = 15
        cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbLength.Size = New Size(63, 22)
        cmbLength.TabIndex = 140
        LabelControl89.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl89.Appearance.Options.UseFont = True
        LabelControl89.Location = New Point(17, 13)
        LabelControl89.Name = "LabelControl89"
        LabelControl89.Size = New Size(103, 16)
        LabelControl89.TabIndex = 139
        LabelControl89.Text = "Sheath Length:"
        LabelControl39.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.Location = New Point(14, 448)
        LabelControl39.Name = "LabelControl39"
        LabelControl39.Size = New Size(92, 16)
        LabelControl39.TabIndex = 131
        LabelControl39.Text = "Cb/Extension:"
        cmbShoulderPoint.Location = New Point(133, 200)
        cmbShoulderPoint.Name = "cmbShoulderPoint"
        cmbShoulderPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        cmbShoulderPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbShoulderPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderPoint.Properties.DropDownRows = 15
        cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderPoint.Size = New Size(63, 22)
        cmbShoulderPoint.TabIndex = 138
        LabelControl38.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl38.Appearance.Options.UseFont = True
        LabelControl38.Location = New Point(14, 420)
        LabelControl38.Name = "LabelControl38"
        LabelControl38.Size = New Size(89, 16)
        LabelControl38.TabIndex = 131
        LabelControl38.Text = "Cf/Extension:"
        LabelControl44.Appearance.BackColor = Color.Gainsboro
        LabelControl44.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl44.Appearance.Options.UseBackColor = True
        LabelControl44.Appearance.Options.UseFont = True
        LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl44.Location = New Point(25, 400)
        LabelControl44.Name = "LabelControl44"
        LabelControl44.Size = New Size(160, 2)
        LabelControl44.TabIndex = 112
        LabelControl87.Appearance.BackColor = Color.Gainsboro
        LabelControl87.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl87.Appearance.Options.UseBackColor = True
        LabelControl87.Appearance.Options.UseFont = True
        LabelControl87.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl87.Location = New Point(25, 281)
        LabelControl87.Name = "LabelControl87"
        LabelControl87.Size = New Size(160, 2)
        LabelControl87.TabIndex = 112
        LabelControl78.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl78.Appearance.Options.UseFont = True
        LabelControl78.Location = New Point(14, 202)
        LabelControl78.Name = "LabelControl78"
        LabelControl78.Size = New Size(101, 16)
        LabelControl78.TabIndex = 137
        LabelControl78.Text = "Shoulder Point:"
        LabelControl43.Appearance.BackColor = Color.Gainsboro
        LabelControl43.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl43.Location = New Point(31, 129)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New Size(160, 2)
        LabelControl43.TabIndex = 111
        LabelControl85.Appearance.BackColor = Color.Gainsboro
        LabelControl85.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl85.Appearance.Options.UseBackColor = True
        LabelControl85.Appearance.Options.UseFont = True
        LabelControl85.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl85.Location = New Point(25, 234)
        LabelControl85.Name = "LabelControl85"
        LabelControl85.Size = New Size(160, 2)
        LabelControl85.TabIndex = 111
        cmbShoulderHeight.Location = New Point(133, 172)
        cmbShoulderHeight.Name = "cmbShoulderHeight"
        cmbShoulderHeight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        cmbShoulderHeight.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderHeight.Properties.DropDownRows = 15
        cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderHeight.Size = New Size(63, 22)
        cmbShoulderHeight.TabIndex = 136
        LabelControl88.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl88.Appearance.Options.UseFont = True
        LabelControl88.Location = New Point(14, 175)
        LabelControl88.Name = "LabelControl88"
        LabelControl88.Size = New Size(110, 16)
        LabelControl88.TabIndex = 135
        LabelControl88.Text = "Shoulder Height:"
        cmbCbExtension.Location = New Point(133, 445)
        cmbCbExtension.Name = "cmbCbExtension"
        cmbCbExtension.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCbExtension.Properties.Appearance.Options.UseFont = True
        cmbCbExtension.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCbExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCbExtension.Properties.DropDownRows = 15
        cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCbExtension.Size = New Size(63, 22)
        cmbCbExtension.TabIndex = 36
        cmbShoulderLength.Location = New Point(133, 144)
        cmbShoulderLength.Name = "cmbShoulderLength"
        cmbShoulderLength.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        cmbShoulderLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbShoulderLength.Properties.DropDownRows = 15
        cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbShoulderLength.Size = New Size(63, 22)
        cmbShoulderLength.TabIndex = 33
        cmbCfExtension.Location = New Point(133, 417)
        cmbCfExtension.Name = "cmbCfExtension"
        cmbCfExtension.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCfExtension.Properties.Appearance.Options.UseFont = True
        cmbCfExtension.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCfExtension.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCfExtension.Properties.DropDownRows = 15
        cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCfExtension.Size = New Size(63, 22)
        cmbCfExtension.TabIndex = 36
        cmbButton.Enabled = False
        cmbButton.Location = New Point(133, 298)
        cmbButton.Name = "cmbButton"
        cmbButton.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbButton.Properties.Appearance.Options.UseFont = True
        cmbButton.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbButton.Properties.AppearanceDropDown.Options.UseFont = True
        cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbButton.Properties.DropDownRows = 15
        cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbButton.Size = New Size(63, 22)
        cmbButton.TabIndex = 31
        cmbArmhole.Location = New Point(133, 66)
        cmbArmhole.Name = "cmbArmhole"
        cmbArmhole.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbArmhole.Properties.Appearance.Options.UseFont = True
        cmbArmhole.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbArmhole.Properties.AppearanceDropDown.Options.UseFont = True
        cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbArmhole.Properties.DropDownRows = 15
        cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbArmhole.Size = New Size(63, 22)
        cmbArmhole.TabIndex = 31
        cmbRaiseWaistline.Enabled = False
        cmbRaiseWaistline.Location = New Point(133, 247)
        cmbRaiseWaistline.Name = "cmbRaiseWaistline"
        cmbRaiseWaistline.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbRaiseWaistline.Properties.Appearance.Options.UseFont = True
        cmbRaiseWaistline.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbRaiseWaistline.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRaiseWaistline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbRaiseWaistline.Properties.DropDownRows = 15
        cmbRaiseWaistline.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRaiseWaistline.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRaiseWaistline.Size = New Size(63, 22)
        cmbRaiseWaistline.TabIndex = 30
        LabelControl80.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl80.Appearance.Options.UseFont = True
        LabelControl80.Location = New Point(14, 147)
        LabelControl80.Name = "LabelControl80"
        LabelControl80.Size = New Size(113, 16)
        LabelControl80.TabIndex = 27
        LabelControl80.Text = "Shoulder Length:"
        LabelControl61.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl61.Appearance.Options.UseFont = True
        LabelControl61.Location = New Point(14, 301)
        LabelControl61.Name = "LabelControl61"
        LabelControl61.Size = New Size(82, 16)
        LabelControl61.TabIndex = 25
        LabelControl61.Text = "Button Size:"
        lblRaise.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblRaise.Appearance.Options.UseFont = True
        lblRaise.Location = New Point(14, 250)
        lblRaise.Name = "lblRaise"
        lblRaise.Size = New Size(104, 16)
        lblRaise.TabIndex = 24
        lblRaise.Text = "Raise Waistline:"
        LabelControl82.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl82.Appearance.Options.UseFont = True
        LabelControl82.Location = New Point(17, 69)
        LabelControl82.Name = "LabelControl82"
        LabelControl82.Size = New Size(102, 16)
        LabelControl82.TabIndex = 25
        LabelControl82.Text = "Armhole Depth:"
        picBack.ImeMode = ImeMode.NoControl
        picBack.Location = New Point(655, 603)
        picBack.Name = "picBack"
        picBack.Size = New Size(82, 40)
        picBack.SizeMode = PictureBoxSizeMode.Zoom
        picBack.TabIndex = 130
        picBack.TabStop = False
        picBack.Visible = False
        GroupControl45.Appearance.BackColor = Color.White
        GroupControl45.Appearance.Options.UseBackColor = True
        GroupControl45.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl45.AppearanceCaption.Options.UseFont = True
        GroupControl45.Controls.Add(Me.XtraScrollableControl15)
        GroupControl45.Location = New Point(495, 16)
        GroupControl45.Name = "GroupControl45"
        GroupControl45.Size = New Size(242, 120)
        GroupControl45.TabIndex = 135
        GroupControl45.Text = "Sideseam Placement"
        XtraScrollableControl15.Appearance.BackColor = Color.White
        XtraScrollableControl15.Appearance.Options.UseBackColor = True
        XtraScrollableControl15.Controls.Add(cmbSideHipPoint)
        XtraScrollableControl15.Controls.Add(cmbSideWaistPoint)
        XtraScrollableControl15.Controls.Add(LabelControl45)
        XtraScrollableControl15.Controls.Add(LabelControl46)
        XtraScrollableControl15.Controls.Add(LabelControl77)
        XtraScrollableControl15.Controls.Add(cmbSideArmPoint)
        XtraScrollableControl15.Dock = DockStyle.Fill
        XtraScrollableControl15.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl15.Location = New Point(2, 23)
        XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl15.Name = "XtraScrollableControl15"
        XtraScrollableControl15.Size = New Size(238, 95)
        XtraScrollableControl15.TabIndex = 0
        cmbSideHipPoint.Location = New Point(158, 61)
        cmbSideHipPoint.Name = "cmbSideHipPoint"
        cmbSideHipPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbSideHipPoint.Properties.Appearance.Options.UseFont = True
        cmbSideHipPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbSideHipPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideHipPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideHipPoint.Properties.DropDownRows = 15
        cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideHipPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideHipPoint.Size = New Size(63, 22)
        cmbSideHipPoint.TabIndex = 31
        cmbSideWaistPoint.Location = New Point(158, 36)
        cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        cmbSideWaistPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbSideWaistPoint.Properties.Appearance.Options.UseFont = True
        cmbSideWaistPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbSideWaistPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideWaistPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideWaistPoint.Properties.DropDownRows = 15
        cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideWaistPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideWaistPoint.Size = New Size(63, 22)
        cmbSideWaistPoint.TabIndex = 30
        LabelControl45.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.Location = New Point(15, 64)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New Size(98, 16)
        LabelControl45.TabIndex = 25
        LabelControl45.Text = "Side/Hip Point:"
        LabelControl46.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl46.Appearance.Options.UseFont = True
        LabelControl46.Location = New Point(14, 39)
        LabelControl46.Name = "LabelControl46"
        LabelControl46.Size = New Size(115, 16)
        LabelControl46.TabIndex = 24
        LabelControl46.Text = "Side/Waist Point:"
        LabelControl77.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl77.Appearance.Options.UseFont = True
        LabelControl77.Location = New Point(14, 13)
        LabelControl77.Name = "LabelControl77"
        LabelControl77.Size = New Size(103, 16)
        LabelControl77.TabIndex = 23
        LabelControl77.Text = "Side/Arm Point:"
        cmbSideArmPoint.Location = New Point(158, 10)
        cmbSideArmPoint.Name = "cmbSideArmPoint"
        cmbSideArmPoint.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        cmbSideArmPoint.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideArmPoint.Properties.DropDownRows = 15
        cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideArmPoint.Size = New Size(63, 22)
        cmbSideArmPoint.TabIndex = 22
        picStylePicBack.Location = New Point(655, 559)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New Size(82, 44)
        picStylePicBack.TabIndex = 128
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        GroupControl44.Appearance.BackColor = Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New Point(25, 134)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New Size(219, 157)
        GroupControl44.TabIndex = 13
        GroupControl44.Text = "Ease Settings"
        XtraScrollableControl43.Appearance.BackColor = Color.White
        XtraScrollableControl43.Appearance.Options.UseBackColor = True
        XtraScrollableControl43.Controls.Add(cmbCrotchEase)
        XtraScrollableControl43.Controls.Add(LabelControl63)
        XtraScrollableControl43.Controls.Add(cmbHipEase)
        XtraScrollableControl43.Controls.Add(cmbWaistEase)
        XtraScrollableControl43.Controls.Add(LabelControl68)
        XtraScrollableControl43.Controls.Add(LabelControl69)
        XtraScrollableControl43.Controls.Add(LabelControl70)
        XtraScrollableControl43.Controls.Add(cmbChestEase)
        XtraScrollableControl43.Dock = DockStyle.Fill
        XtraScrollableControl43.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl43.Location = New Point(2, 23)
        XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl43.Name = "XtraScrollableControl43"
        XtraScrollableControl43.Size = New Size(215, 132)
        XtraScrollableControl43.TabIndex = 0
        cmbCrotchEase.Location = New Point(141, 85)
        cmbCrotchEase.Name = "cmbCrotchEase"
        cmbCrotchEase.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        cmbCrotchEase.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCrotchEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchEase.Properties.DropDownRows = 15
        cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCrotchEase.Size = New Size(63, 22)
        cmbCrotchEase.TabIndex = 33
        LabelControl63.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl63.Appearance.Options.UseFont = True
        LabelControl63.Location = New Point(11, 88)
        LabelControl63.Name = "LabelControl63"
        LabelControl63.Size = New Size(86, 16)
        LabelControl63.TabIndex = 32
        LabelControl63.Text = "Crotch Ease:"
        cmbHipEase.Location = New Point(141, 59)
        cmbHipEase.Name = "cmbHipEase"
        cmbHipEase.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbHipEase.Properties.Appearance.Options.UseFont = True
        cmbHipEase.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipEase.Properties.DropDownRows = 15
        cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipEase.Size = New Size(63, 22)
        cmbHipEase.TabIndex = 31
        cmbWaistEase.Location = New Point(141, 34)
        cmbWaistEase.Name = "cmbWaistEase"
        cmbWaistEase.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbWaistEase.Properties.Appearance.Options.UseFont = True
        cmbWaistEase.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistEase.Properties.DropDownRows = 15
        cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistEase.Size = New Size(63, 22)
        cmbWaistEase.TabIndex = 30
        LabelControl68.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New Point(11, 62)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New Size(62, 16)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        LabelControl69.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New Point(10, 37)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New Size(79, 16)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
        LabelControl70.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New Point(10, 11)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New Size(80, 16)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Chest Ease:"
        cmbChestEase.Location = New Point(141, 8)
        cmbChestEase.Name = "cmbChestEase"
        cmbChestEase.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbChestEase.Properties.Appearance.Options.UseFont = True
        cmbChestEase.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbChestEase.Properties.DropDownRows = 15
        cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbChestEase.Size = New Size(63, 22)
        cmbChestEase.TabIndex = 22
        GroupControl13.Appearance.BackColor = Color.White
        GroupControl13.Appearance.Options.UseBackColor = True
        GroupControl13.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(XtraScrollableControl22)
        GroupControl13.Location = New Point(27, 494)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New Size(219, 83)
        GroupControl13.TabIndex = 133
        GroupControl13.Text = "Stretch Type"
        XtraScrollableControl22.Appearance.BackColor = Color.White
        XtraScrollableControl22.Appearance.Options.UseBackColor = True
        XtraScrollableControl22.Controls.Add(cmbStretch)
        XtraScrollableControl22.Dock = DockStyle.Fill
        XtraScrollableControl22.Location = New Point(2, 23)
        XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl22.Name = "XtraScrollableControl22"
        XtraScrollableControl22.Size = New Size(215, 58)
        XtraScrollableControl22.TabIndex = 0
        cmbStretch.Location = New Point(22, 16)
        cmbStretch.Name = "cmbStretch"
        cmbStretch.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbStretch.Properties.Appearance.Options.UseFont = True
        cmbStretch.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbStretch.Properties.DropDownRows = 15
        cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbStretch.Size = New Size(179, 22)
        cmbStretch.TabIndex = 34
        GroupControl21.Appearance.BackColor = Color.White
        GroupControl21.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl21.Appearance.Options.UseBackColor = True
        GroupControl21.Appearance.Options.UseFont = True
        GroupControl21.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl21.AppearanceCaption.Options.UseFont = True
        GroupControl21.Controls.Add(XtraScrollableControl61)
        GroupControl21.Location = New Point(495, 154)
        GroupControl21.Name = "GroupControl21"
        GroupControl21.Size = New Size(242, 76)
        GroupControl21.TabIndex = 134
        GroupControl21.Text = "Leotard Crotch Width"
        XtraScrollableControl61.Appearance.BackColor = Color.White
        XtraScrollableControl61.Appearance.Options.UseBackColor = True
        XtraScrollableControl61.Controls.Add(cmbCrotchWidth)
        XtraScrollableControl61.Controls.Add(LabelControl75)
        XtraScrollableControl61.Dock = DockStyle.Fill
        XtraScrollableControl61.Location = New Point(2, 23)
        XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl61.Name = "XtraScrollableControl61"
        XtraScrollableControl61.Size = New Size(238, 51)
        XtraScrollableControl61.TabIndex = 0
        cmbCrotchWidth.Enabled = False
        cmbCrotchWidth.Location = New Point(159, 10)
        cmbCrotchWidth.Name = "cmbCrotchWidth"
        cmbCrotchWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        cmbCrotchWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbCrotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCrotchWidth.Properties.DropDownRows = 15
        cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCrotchWidth.Size = New Size(63, 22)
        cmbCrotchWidth.TabIndex = 45
        LabelControl75.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl75.Appearance.Options.UseFont = True
        LabelControl75.Location = New Point(14, 17)
        LabelControl75.Name = "LabelControl75"
        LabelControl75.Size = New Size(93, 16)
        LabelControl75.TabIndex = 44
        LabelControl75.Text = "Crotch Width:"
        ToolTipController1.Appearance.Font = New Font("Verdana", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ToolTipController1.Appearance.Options.UseFont = True
        ToolTipController1.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.RightTop
        ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Windows7
        ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.Standard
        Me.XtraScrollableControl3.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl3.Controls.Add(Me.tabPatterns)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(1533, 787)
        Me.XtraScrollableControl3.TabIndex = 5
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1533, 836)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl3)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
    End Sub

End Class
