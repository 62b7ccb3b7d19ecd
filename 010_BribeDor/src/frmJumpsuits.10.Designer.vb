Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        '
        'optLegCut3
        '
        optLegCut3.Properties.Appearance.Options.UseFont = True
        optLegCut3.Properties.Caption = "Flared"
        optLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut3.Properties.RadioGroupIndex = 1
        optLegCut3.Size = New Size(105, 20)
        optLegCut3.TabIndex = 2
        optLegCut3.TabStop = False
        optLegCut3.Tag = "3"
        '
        'optLegCut2
        '
        optLegCut2.Location = New Point(10, 39)
        optLegCut2.Name = "optLegCut2"
        optLegCut2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLegCut2.Properties.Appearance.Options.UseFont = True
        optLegCut2.Properties.Caption = "Tapered"
        optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut2.Properties.RadioGroupIndex = 1
        optLegCut2.Size = New Size(105, 20)
        optLegCut2.TabIndex = 1
        optLegCut2.TabStop = False
        optLegCut2.Tag = "2"
        '
        'optLegCut1
        '
        optLegCut1.EditValue = True
        optLegCut1.Location = New Point(10, 14)
        optLegCut1.Name = "optLegCut1"
        optLegCut1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLegCut1.Properties.Appearance.Options.UseFont = True
        optLegCut1.Properties.Caption = "Slim Cut"
        optLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut1.Properties.RadioGroupIndex = 1
        optLegCut1.Size = New Size(105, 20)
        optLegCut1.TabIndex = 0
        optLegCut1.Tag = "1"
        '
        'GroupControl4
        '
        GroupControl4.Appearance.BackColor = Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(optBWaistDarts3)
        GroupControl4.Controls.Add(optFWaistDarts3)
        GroupControl4.Controls.Add(optBWaistDarts2)
        GroupControl4.Controls.Add(optPStyle2)
        GroupControl4.Controls.Add(optBWaistDarts1)
        GroupControl4.Controls.Add(optFWaistDarts2)
        GroupControl4.Controls.Add(optPStyle1)
        GroupControl4.Controls.Add(optFWaistDarts1)
        GroupControl4.Location = New Point(578, 360)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New Size(160, 144)
        GroupControl4.TabIndex = 28
        GroupControl4.Visible = False
        '
        'optBWaistDarts3
        '
        optBWaistDarts3.Enabled = False
        optBWaistDarts3.Location = New Point(80, 66)
        optBWaistDarts3.Name = "optBWaistDarts3"
        optBWaistDarts3.Properties.Caption = "3 Darts"
        optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts3.Properties.RadioGroupIndex = 1
        optBWaistDarts3.Size = New Size(78, 19)
        optBWaistDarts3.TabIndex = 2
        optBWaistDarts3.TabStop = False
        optBWaistDarts3.Tag = "3"
        '
        'optFWaistDarts3
        '
        optFWaistDarts3.Enabled = False
        optFWaistDarts3.Location = New Point(16, 116)
        optFWaistDarts3.Name = "optFWaistDarts3"
        optFWaistDarts3.Properties.Caption = "3 Darts"
        optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts3.Properties.RadioGroupIndex = 1
        optFWaistDarts3.Size = New Size(78, 19)
        optFWaistDarts3.TabIndex = 2
        optFWaistDarts3.TabStop = False
        optFWaistDarts3.Tag = "3"
        '
        'optBWaistDarts2
        '
        optBWaistDarts2.Enabled = False
        optBWaistDarts2.Location = New Point(80, 44)
        optBWaistDarts2.Name = "optBWaistDarts2"
        optBWaistDarts2.Properties.Caption = "2 Darts"
        optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts2.Properties.RadioGroupIndex = 1
        optBWaistDarts2.Size = New Size(78, 19)
        optBWaistDarts2.TabIndex = 1
        optBWaistDarts2.TabStop = False
        optBWaistDarts2.Tag = "2"
        '
        'optPStyle2
        '
        optPStyle2.Enabled = False
        optPStyle2.Location = New Point(17, 49)
        optPStyle2.Name = "optPStyle2"
        optPStyle2.Properties.Caption = "Gored"
        optPStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle2.Properties.RadioGroupIndex = 1
        optPStyle2.Size = New Size(69, 19)
        optPStyle2.TabIndex = 1
        optPStyle2.TabStop = False
        optPStyle2.Tag = "2"
        '
        'optBWaistDarts1
        '
        optBWaistDarts1.EditValue = True
        optBWaistDarts1.Enabled = False
        optBWaistDarts1.Location = New Point(80, 24)
        optBWaistDarts1.Name = "optBWaistDarts1"
        optBWaistDarts1.Properties.Caption = "1 Dart"
        optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts1.Properties.RadioGroupIndex = 1
        optBWaistDarts1.Size = New Size(78, 19)
        optBWaistDarts1.TabIndex = 0
        optBWaistDarts1.Tag = "1"
        '
        'optFWaistDarts2
        '
        optFWaistDarts2.Enabled = False
        optFWaistDarts2.Location = New Point(16, 95)
        optFWaistDarts2.Name = "optFWaistDarts2"
        optFWaistDarts2.Properties.Caption = "2 Darts"
        optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts2.Properties.RadioGroupIndex = 1
        optFWaistDarts2.Size = New Size(78, 19)
        optFWaistDarts2.TabIndex = 1
        optFWaistDarts2.TabStop = False
        optFWaistDarts2.Tag = "2"
        '
        'optPStyle1
        '
        optPStyle1.EditValue = True
        optPStyle1.Location = New Point(17, 24)
        optPStyle1.Name = "optPStyle1"
        optPStyle1.Properties.Caption = "Classic"
        optPStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle1.Properties.RadioGroupIndex = 1
        optPStyle1.Size = New Size(69, 19)
        optPStyle1.TabIndex = 0
        optPStyle1.Tag = "1"
        '
        'optFWaistDarts1
        '
        optFWaistDarts1.EditValue = True
        optFWaistDarts1.Enabled = False
        optFWaistDarts1.Location = New Point(17, 74)
        optFWaistDarts1.Name = "optFWaistDarts1"
        optFWaistDarts1.Properties.Caption = "1 Dart"
        optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts1.Properties.RadioGroupIndex = 1
        optFWaistDarts1.Size = New Size(78, 19)
        optFWaistDarts1.TabIndex = 0
        optFWaistDarts1.Tag = "1"
        '
        'GroupControl2
        '
        GroupControl2.Appearance.BackColor = Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New Point(325, 20)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New Size(214, 374)
        GroupControl2.TabIndex = 24
        GroupControl2.Text = "Settings"
        '
        'XtraScrollableControl49
        '
        XtraScrollableControl49.Appearance.BackColor = Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(LabelControl37)
        XtraScrollableControl49.Controls.Add(cmbPantHemMove)
        XtraScrollableControl49.Controls.Add(LabelControl84)
        XtraScrollableControl49.Controls.Add(LabelControl83)
        XtraScrollableControl49.Controls.Add(cmbKneeDepth)
        XtraScrollableControl49.Controls.Add(cmbKneeWidth)
        XtraScrollableControl49.Controls.Add(cmbHemCir)
        XtraScrollableControl49.Controls.Add(LabelControl96)
        XtraScrollableControl49.Controls.Add(LabelControl98)
        XtraScrollableControl49.Controls.Add(LabelControl99)
        XtraScrollableControl49.Controls.Add(LabelControl100)
        XtraScrollableControl49.Controls.Add(cmbLength)
        XtraScrollableControl49.Controls.Add(cmbHipDepth)
        XtraScrollableControl49.Controls.Add(LabelControl79)
        XtraScrollableControl49.Controls.Add(cmbBCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbFCrotchExt)
        XtraScrollableControl49.Controls.Add(cmbHipShape)
        XtraScrollableControl49.Controls.Add(LabelControl71)
        XtraScrollableControl49.Controls.Add(LabelControl72)
        XtraScrollableControl49.Controls.Add(LabelControl73)
        XtraScrollableControl49.Dock = DockStyle.Fill
        XtraScrollableControl49.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraScrollableControl49.Location = New Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New Size(210, 349)
        XtraScrollableControl49.TabIndex = 0
        '
        'LabelControl37
        '
        LabelControl37.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl37.Appearance.Options.UseFont = True
        LabelControl37.Location = New Point(13, 303)
        LabelControl37.Name = "LabelControl37"
        LabelControl37.Size = New Size(96, 16)
        LabelControl37.TabIndex = 136
        LabelControl37.Text = "Hemline Move:"
        '
        'cmbPantHemMove
        '
        cmbPantHemMove.Location = New Point(129, 300)
        cmbPantHemMove.Name = "cmbPantHemMove"
        cmbPantHemMove.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbPantHemMove.Properties.Appearance.Options.UseFont = True
        cmbPantHemMove.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbPantHemMove.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPantHemMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPantHemMove.Properties.DropDownRows = 15
        cmbPantHemMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPantHemMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbPantHemMove.Size = New Size(63, 22)
        cmbPantHemMove.TabIndex = 135
        '
        'LabelControl84
        '
        LabelControl84.Appearance.BackColor = Color.Gainsboro
        LabelControl84.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl84.Appearance.Options.UseBackColor = True
        LabelControl84.Appearance.Options.UseFont = True
        LabelControl84.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl84.Location = New Point(27, 160)
        LabelControl84.Name = "LabelControl84"
        LabelControl84.Size = New Size(160, 2)
        LabelControl84.TabIndex = 112
        '
        'LabelControl83
        '
        LabelControl83.Appearance.BackColor = Color.Gainsboro
        LabelControl83.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl83.Appearance.Options.UseBackColor = True
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl83.Location = New Point(27, 78)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New Size(160, 2)
        LabelControl83.TabIndex = 111
        '
        'cmbKneeDepth
        '
        cmbKneeDepth.Location = New Point(129, 270)
        cmbKneeDepth.Name = "cmbKneeDepth"
        cmbKneeDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        cmbKneeDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeDepth.Properties.DropDownRows = 15
        cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbKneeDepth.Size = New Size(63, 22)
        cmbKneeDepth.TabIndex = 45
        '
        'cmbKneeWidth
        '
        cmbKneeWidth.Location = New Point(129, 240)
        cmbKneeWidth.Name = "cmbKneeWidth"
        cmbKneeWidth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        cmbKneeWidth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbKneeWidth.Properties.DropDownRows = 15
        cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbKneeWidth.Size = New Size(63, 22)
        cmbKneeWidth.TabIndex = 44
        '
        'cmbHemCir
        '
        cmbHemCir.Location = New Point(129, 211)
        cmbHemCir.Name = "cmbHemCir"
        cmbHemCir.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbHemCir.Properties.Appearance.Options.UseFont = True
        cmbHemCir.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHemCir.Properties.DropDownRows = 15
        cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbHemCir.Size = New Size(63, 22)
        cmbHemCir.TabIndex = 43
        '
        'LabelControl96
        '
        LabelControl96.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New Point(14, 273)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New Size(76, 16)
        LabelControl96.TabIndex = 42
        LabelControl96.Text = "Knee Depth"
        '
        'LabelControl98
        '
        LabelControl98.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl98.Appearance.Options.UseFont = True
        LabelControl98.Location = New Point(14, 243)
        LabelControl98.Name = "LabelControl98"
        LabelControl98.Size = New Size(81, 16)
        LabelControl98.TabIndex = 41
        LabelControl98.Text = "Knee Width:"
        '
        'LabelControl99
        '
        LabelControl99.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl99.Appearance.Options.UseFont = True
        LabelControl99.Location = New Point(13, 214)
        LabelControl99.Name = "LabelControl99"
        LabelControl99.Size = New Size(83, 16)
        LabelControl99.TabIndex = 40
        LabelControl99.Text = "Hem Circum:"
        '
        'LabelControl100
        '
        LabelControl100.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl100.Appearance.Options.UseFont = True
        LabelControl100.Location = New Point(13, 183)
        LabelControl100.Name = "LabelControl100"
        LabelControl100.Size = New Size(103, 16)
        LabelControl100.TabIndex = 39
        LabelControl100.Text = "Inseam Length:"
        '
        'cmbLength
        '
        cmbLength.Location = New Point(129, 180)
        cmbLength.Name = "cmbLength"
        cmbLength.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbLength.Properties.Appearance.Options.UseFont = True
        cmbLength.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbLength.Properties.DropDownRows = 15
        cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbLength.Size = New Size(63, 22)
        cmbLength.TabIndex = 38
        '
        'cmbHipDepth
        '
        cmbHipDepth.Location = New Point(129, 124)
        cmbHipDepth.Name = "cmbHipDepth"
        cmbHipDepth.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbHipDepth.Properties.Appearance.Options.UseFont = True
        cmbHipDepth.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipDepth.Properties.DropDownRows = 15
        cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbHipDepth.Size = New Size(63, 22)
        cmbHipDepth.TabIndex = 37
        '
        'LabelControl79
        '
        LabelControl79.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl79.Appearance.Options.UseFont = True
        LabelControl79.Location = New Point(13, 127)
        LabelControl79.Name = "LabelControl79"
        LabelControl79.Size = New Size(70, 16)
        LabelControl79.TabIndex = 36
        LabelControl79.Text = "Hip Depth:"
        '
        'cmbBCrotchExt
        '
        cmbBCrotchExt.Location = New Point(129, 41)
        cmbBCrotchExt.Name = "cmbBCrotchExt"
        cmbBCrotchExt.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbBCrotchExt.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBCrotchExt.Properties.DropDownRows = 15
        cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbBCrotchExt.Size = New Size(63, 22)
        cmbBCrotchExt.TabIndex = 34
        '
        'cmbFCrotchExt
        '
        cmbFCrotchExt.Location = New Point(129, 13)
        cmbFCrotchExt.Name = "cmbFCrotchExt"
        cmbFCrotchExt.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        cmbFCrotchExt.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFCrotchExt.Properties.DropDownRows = 15
        cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbFCrotchExt.Size = New Size(63, 22)
        cmbFCrotchExt.TabIndex = 33
        '
        'cmbHipShape
        '
        cmbHipShape.Location = New Point(129, 98)
        cmbHipShape.Name = "cmbHipShape"
        cmbHipShape.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbHipShape.Properties.Appearance.Options.UseFont = True
        cmbHipShape.Properties.AppearanceDropDown.Font = New Font("Verdana", 10.0!)
        cmbHipShape.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipShape.Properties.DropDownRows = 15
        cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        cmbHipShape.Size = New Size(63, 22)
        cmbHipShape.TabIndex = 32
        '
        'LabelControl71
        '
        LabelControl71.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl71.Appearance.Options.UseFont = True
        LabelControl71.Location = New Point(14, 44)
        LabelControl71.Name = "LabelControl71"
        LabelControl71.Size = New Size(96, 16)
        LabelControl71.TabIndex = 28
        LabelControl71.Text = "Bk Crotch Ext:"
        '
        'LabelControl72
        '
        LabelControl72.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl72.Appearance.Options.UseFont = True
        LabelControl72.Location = New Point(14, 101)
        LabelControl72.Name = "LabelControl72"
        LabelControl72.Size = New Size(72, 16)
        LabelControl72.TabIndex = 26
        LabelControl72.Text = "Hip Shape:"
        '
        'LabelControl73
        '
        LabelControl73.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl73.Appearance.Options.UseFont = True
        LabelControl73.Location = New Point(14, 16)
        LabelControl73.Name = "LabelControl73"
        LabelControl73.Size = New Size(95, 16)
        LabelControl73.TabIndex = 27
        LabelControl73.Text = "Ft Crotch Ext:"
        '
        'tabSettings
        '
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(GroupControl25)
        tabSettings.Controls.Add(GroupControl14)
        tabSettings.Controls.Add(GroupControl13)
        tabSettings.Controls.Add(picBack)
        tabSettings.Controls.Add(picFront)
        tabSettings.Controls.Add(picStylePicFront)
        tabSettings.Controls.Add(picStylePicBack)
        tabSettings.Controls.Add(GroupControl41)
        tabSettings.Controls.Add(GroupControl47)
        tabSettings.Controls.Add(GroupControl44)
        tabSettings.Controls.Add(GroupControl43)
        tabSettings.Controls.Add(GroupControl46)
        tabSettings.Controls.Add(GroupControl42)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New Size(838, 706)
        tabSettings.Text = "Settings"
        '
        'GroupControl25
        '
        GroupControl25.Appearance.BackColor = Color.White
        GroupControl25.Appearance.Options.UseBackColor = True
        GroupControl25.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl25.AppearanceCaption.Options.UseFont = True
        GroupControl25.Controls.Add(XtraScrollableControl39)
        GroupControl25.Location = New Point(497, 11)
        GroupControl25.Name = "GroupControl25"
        GroupControl25.Size = New Size(209, 120)
        GroupControl25.TabIndex = 148
        GroupControl25.Text = "Neckline Shape"
        '
        'XtraScrollableControl39
        '
        XtraScrollableControl39.Appearance.BackColor = Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(seBNeckLeftRight)
        XtraScrollableControl39.Controls.Add(seFNeckLeftRight)
        XtraScrollableControl39.Controls.Add(LabelControl94)
        XtraScrollableControl39.Controls.Add(btnBNeckReset)
        XtraScrollableControl39.Controls.Add(btnFNeckReset)
        XtraScrollableControl39.Controls.Add(LabelControl108)
        XtraScrollableControl39.Controls.Add(LabelControl123)
        XtraScrollableControl39.Controls.Add(LabelControl124)
        XtraScrollableControl39.Controls.Add(seBNeckUpDown)
        XtraScrollableControl39.Controls.Add(seFNeckUpDown)
        XtraScrollableControl39.Dock = DockStyle.Fill
        XtraScrollableControl39.Location = New Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New Size(205, 95)
        XtraScrollableControl39.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckLeftRight.Location = New Point(109, 59)
        seBNeckLeftRight.Name = "seBNeckLeftRight"
        seBNeckLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seBNeckLeftRight.Size = New Size(65, 22)
        seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckLeftRight.Location = New Point(109, 31)
        seFNeckLeftRight.Name = "seFNeckLeftRight"
        seFNeckLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seFNeckLeftRight.Size = New Size(65, 22)
        seFNeckLeftRight.TabIndex = 132
        '
        'LabelControl94
        '
        LabelControl94.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl94.Appearance.Options.UseFont = True
        LabelControl94.Location = New Point(112, 11)
        LabelControl94.Name = "LabelControl94"
        LabelControl94.Size = New Size(65, 16)
        LabelControl94.TabIndex = 31
        LabelControl94.Text = "Left/Right"
        '
        'btnBNeckReset
        '
        btnBNeckReset.Appearance.BackColor = Color.Transparent
        btnBNeckReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnBNeckReset.Appearance.Options.UseBackColor = True
        btnBNeckReset.Appearance.Options.UseFont = True
        btnBNeckReset.AutoSize = True
        btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), Image)
        btnBNeckReset.Location = New Point(177, 57)
        btnBNeckReset.Name = "btnBNeckReset"
        btnBNeckReset.Size = New Size(24, 22)
        btnBNeckReset.TabIndex = 47
        '
        'btnFNeckReset
        '
        btnFNeckReset.Appearance.BackColor = Color.Transparent
        btnFNeckReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnFNeckReset.Appearance.Options.UseBackColor = True
        btnFNeckReset.Appearance.Options.UseFont = True
        btnFNeckReset.AutoSize = True
        btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), Image)
        btnFNeckReset.Location = New Point(177, 29)
        btnFNeckReset.Name = "btnFNeckReset"
        btnFNeckReset.Size = New Size(24, 22)
        btnFNeckReset.TabIndex = 47
        '
        'LabelControl108
        '
        LabelControl108.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New Point(48, 11)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New Size(59, 16)
        LabelControl108.TabIndex = 31
        LabelControl108.Text = "Up/Down"
        '
        'LabelControl123
        '
        LabelControl123.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl123.Appearance.Options.UseFont = True
        LabelControl123.Location = New Point(7, 36)
        LabelControl123.Name = "LabelControl123"
        LabelControl123.Size = New Size(41, 16)
        LabelControl123.TabIndex = 31
        LabelControl123.Text = "Front:"
        '
        'LabelControl124
        '
        LabelControl124.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl124.Appearance.Options.UseFont = True
        LabelControl124.Location = New Point(7, 61)
        LabelControl124.Name = "LabelControl124"
        LabelControl124.Size = New Size(37, 16)
        LabelControl124.TabIndex = 30
        LabelControl124.Text = "Back:"
        '
        'seBNeckUpDown
        '
        seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckUpDown.Location = New Point(48, 59)
        seBNeckUpDown.Name = "seBNeckUpDown"
        seBNeckUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckUpDown.Size = New Size(55, 22)
        seBNeckUpDown.TabIndex = 132
        '
        'seFNeckUpDown
        '
        seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckUpDown.Location = New Point(48, 31)
        seFNeckUpDown.Name = "seFNeckUpDown"
        seFNeckUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckUpDown.Size = New Size(55, 22)
        seFNeckUpDown.TabIndex = 132
        '
        'GroupControl14
        '
        GroupControl14.Appearance.BackColor = Color.White
        GroupControl14.Appearance.Options.UseBackColor = True
        GroupControl14.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl14.AppearanceCaption.Options.UseFont = True
        GroupControl14.Controls.Add(XtraScrollableControl48)
        GroupControl14.Location = New Point(497, 142)
        GroupControl14.Name = "GroupControl14"
        GroupControl14.Size = New Size(209, 120)
        GroupControl14.TabIndex = 146
        GroupControl14.Text = "Armhole Shape"
        '
        'XtraScrollableControl48
        '
        XtraScrollableControl48.Appearance.BackColor = Color.White
        XtraScrollableControl48.Appearance.Options.UseBackColor = True
        XtraScrollableControl48.Controls.Add(seBArmLeftRight)
        XtraScrollableControl48.Controls.Add(seFArmLeftRight)
        XtraScrollableControl48.Controls.Add(LabelControl68)
        XtraScrollableControl48.Controls.Add(btnBArmReset)
        XtraScrollableControl48.Controls.Add(btnFArmReset)
        XtraScrollableControl48.Controls.Add(LabelControl91)
        XtraScrollableControl48.Controls.Add(LabelControl92)
        XtraScrollableControl48.Controls.Add(LabelControl93)
        XtraScrollableControl48.Controls.Add(seBArmUpDown)
        XtraScrollableControl48.Controls.Add(seFArmUpDown)
        XtraScrollableControl48.Dock = DockStyle.Fill
        XtraScrollableControl48.Location = New Point(2, 23)
        XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl48.Name = "XtraScrollableControl48"
        XtraScrollableControl48.Size = New Size(205, 95)
        XtraScrollableControl48.TabIndex = 0
        '
        'seBArmLeftRight
        '
        seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmLeftRight.Location = New Point(109, 59)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seBArmLeftRight.Size = New Size(65, 22)
        seBArmLeftRight.TabIndex = 132
        '
        'seFArmLeftRight
        '
        seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmLeftRight.Location = New Point(109, 31)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        seFArmLeftRight.Size = New Size(65, 22)
        seFArmLeftRight.TabIndex = 132
        '
        'LabelControl68
        '
        LabelControl68.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New Point(112, 11)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New Size(65, 16)
        LabelControl68.TabIndex = 31
        LabelControl68.Text = "Left/Right"

    End Sub

End Class
