Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe

Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        optHem2.TabStop = False
        optHem2.Tag = "2"
        optHem1.Location = New System.Drawing.Point(10, 32)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Stirrups"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(111, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(XtraScrollableControl13)
        GroupControl1.Location = New System.Drawing.Point(462, 374)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New System.Drawing.Size(223, 172)
        GroupControl1.TabIndex = 35
        GroupControl1.Text = "Hemline Settings"
        XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl13.Appearance.Options.UseBackColor = True
        XtraScrollableControl13.Controls.Add(cmbCuffWidth)
        XtraScrollableControl13.Controls.Add(LabelControl53)
        XtraScrollableControl13.Controls.Add(cmbGodetWidth)
        XtraScrollableControl13.Controls.Add(cmbGodetHeight)
        XtraScrollableControl13.Controls.Add(cmbRuffleGathers)
        XtraScrollableControl13.Controls.Add(LabelControl51)
        XtraScrollableControl13.Controls.Add(LabelControl52)
        XtraScrollableControl13.Controls.Add(LabelControl54)
        XtraScrollableControl13.Controls.Add(LabelControl55)
        XtraScrollableControl13.Controls.Add(cmbRuffleWidth)
        XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl13.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl13.Name = "XtraScrollableControl13"
        XtraScrollableControl13.Size = New System.Drawing.Size(219, 147)
        XtraScrollableControl13.TabIndex = 0
        cmbCuffWidth.Enabled = False
        cmbCuffWidth.Location = New System.Drawing.Point(135, 5)
        cmbCuffWidth.Name = "cmbCuffWidth"
        cmbCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbCuffWidth.Properties.Appearance.Options.UseFont = True
        cmbCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbCuffWidth.Properties.DropDownRows = 15
        cmbCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCuffWidth.Size = New System.Drawing.Size(63, 22)
        cmbCuffWidth.TabIndex = 95
        LabelControl53.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl53.Appearance.Options.UseFont = True
        LabelControl53.Location = New System.Drawing.Point(17, 10)
        LabelControl53.Name = "LabelControl53"
        LabelControl53.Size = New System.Drawing.Size(76, 16)
        LabelControl53.TabIndex = 94
        LabelControl53.Text = "Cuff Width:"
        cmbGodetWidth.Enabled = False
        cmbGodetWidth.Location = New System.Drawing.Point(135, 108)
        cmbGodetWidth.Name = "cmbGodetWidth"
        cmbGodetWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbGodetWidth.Properties.Appearance.Options.UseFont = True
        cmbGodetWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbGodetWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbGodetWidth.Properties.DropDownRows = 15
        cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbGodetWidth.Size = New System.Drawing.Size(63, 22)
        cmbGodetWidth.TabIndex = 93
        cmbGodetHeight.Enabled = False
        cmbGodetHeight.Location = New System.Drawing.Point(135, 82)
        cmbGodetHeight.Name = "cmbGodetHeight"
        cmbGodetHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbGodetHeight.Properties.Appearance.Options.UseFont = True
        cmbGodetHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbGodetHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbGodetHeight.Properties.DropDownRows = 15
        cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbGodetHeight.Size = New System.Drawing.Size(63, 22)
        cmbGodetHeight.TabIndex = 92
        cmbRuffleGathers.Enabled = False
        cmbRuffleGathers.Location = New System.Drawing.Point(135, 57)
        cmbRuffleGathers.Name = "cmbRuffleGathers"
        cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        cmbRuffleGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleGathers.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbRuffleGathers.Properties.DropDownRows = 15
        cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRuffleGathers.Size = New System.Drawing.Size(63, 22)
        cmbRuffleGathers.TabIndex = 91
        LabelControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl51.Appearance.Options.UseFont = True
        LabelControl51.Location = New System.Drawing.Point(17, 111)
        LabelControl51.Name = "LabelControl51"
        LabelControl51.Size = New System.Drawing.Size(88, 16)
        LabelControl51.TabIndex = 90
        LabelControl51.Text = "Godet Width:"
        LabelControl52.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl52.Appearance.Options.UseFont = True
        LabelControl52.Location = New System.Drawing.Point(17, 87)
        LabelControl52.Name = "LabelControl52"
        LabelControl52.Size = New System.Drawing.Size(92, 16)
        LabelControl52.TabIndex = 89
        LabelControl52.Text = "Godet Height:"
        LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl54.Appearance.Options.UseFont = True
        LabelControl54.Location = New System.Drawing.Point(17, 60)
        LabelControl54.Name = "LabelControl54"
        LabelControl54.Size = New System.Drawing.Size(112, 16)
        LabelControl54.TabIndex = 88
        LabelControl54.Text = "Hemline Gathers:"
        LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl55.Appearance.Options.UseFont = True
        LabelControl55.Location = New System.Drawing.Point(17, 34)
        LabelControl55.Name = "LabelControl55"
        LabelControl55.Size = New System.Drawing.Size(99, 16)
        LabelControl55.TabIndex = 87
        LabelControl55.Text = "Hemline Width:"
        cmbRuffleWidth.Enabled = False
        cmbRuffleWidth.Location = New System.Drawing.Point(135, 31)
        cmbRuffleWidth.Name = "cmbRuffleWidth"
        cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        cmbRuffleWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbRuffleWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbRuffleWidth.Properties.DropDownRows = 15
        cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbRuffleWidth.Size = New System.Drawing.Size(63, 22)
        cmbRuffleWidth.TabIndex = 86
        GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        GroupControl12.Appearance.Options.UseBackColor = True
        GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl12.AppearanceCaption.Options.UseFont = True
        GroupControl12.Controls.Add(XtraScrollableControl59)
        GroupControl12.Location = New System.Drawing.Point(174, 374)
        GroupControl12.Name = "GroupControl12"
        GroupControl12.Size = New System.Drawing.Size(118, 172)
        GroupControl12.TabIndex = 34
        GroupControl12.Text = "Pant Length"
        XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl59.Appearance.Options.UseBackColor = True
        XtraScrollableControl59.Controls.Add(optPantLength5)
        XtraScrollableControl59.Controls.Add(optPantLength4)
        XtraScrollableControl59.Controls.Add(optPantLength3)
        XtraScrollableControl59.Controls.Add(optPantLength2)
        XtraScrollableControl59.Controls.Add(optPantLength1)
        XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl59.Name = "XtraScrollableControl59"
        XtraScrollableControl59.Size = New System.Drawing.Size(114, 147)
        XtraScrollableControl59.TabIndex = 0
        optPantLength5.EditValue = True
        optPantLength5.Location = New System.Drawing.Point(11, 107)
        optPantLength5.Name = "optPantLength5"
        optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength5.Properties.Appearance.Options.UseFont = True
        optPantLength5.Properties.Caption = "Pant"
        optPantLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength5.Properties.RadioGroupIndex = 1
        optPantLength5.Size = New System.Drawing.Size(90, 20)
        optPantLength5.TabIndex = 4
        optPantLength5.Tag = "5"
        optPantLength4.Location = New System.Drawing.Point(11, 82)
        optPantLength4.Name = "optPantLength4"
        optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength4.Properties.Appearance.Options.UseFont = True
        optPantLength4.Properties.Caption = "Capri"
        optPantLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength4.Properties.RadioGroupIndex = 1
        optPantLength4.Size = New System.Drawing.Size(90, 20)
        optPantLength4.TabIndex = 3
        optPantLength4.TabStop = False
        optPantLength4.Tag = "4"
        optPantLength3.Location = New System.Drawing.Point(11, 57)
        optPantLength3.Name = "optPantLength3"
        optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength3.Properties.Appearance.Options.UseFont = True
        optPantLength3.Properties.Caption = "Knee"
        optPantLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength3.Properties.RadioGroupIndex = 1
        optPantLength3.Size = New System.Drawing.Size(90, 20)
        optPantLength3.TabIndex = 2
        optPantLength3.TabStop = False
        optPantLength3.Tag = "3"
        optPantLength2.Location = New System.Drawing.Point(11, 32)
        optPantLength2.Name = "optPantLength2"
        optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength2.Properties.Appearance.Options.UseFont = True
        optPantLength2.Properties.Caption = "Bermuda"
        optPantLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength2.Properties.RadioGroupIndex = 1
        optPantLength2.Size = New System.Drawing.Size(90, 20)
        optPantLength2.TabIndex = 1
        optPantLength2.TabStop = False
        optPantLength2.Tag = "2"
        optPantLength1.Location = New System.Drawing.Point(11, 7)
        optPantLength1.Name = "optPantLength1"
        optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength1.Properties.Appearance.Options.UseFont = True
        optPantLength1.Properties.Caption = "Shorts"
        optPantLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength1.Properties.RadioGroupIndex = 1
        optPantLength1.Size = New System.Drawing.Size(90, 20)
        optPantLength1.TabIndex = 0
        optPantLength1.TabStop = False
        optPantLength1.Tag = "1"
        grpLegCut1.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut1.Appearance.Options.UseBackColor = True
        grpLegCut1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpLegCut1.AppearanceCaption.Options.UseFont = True
        grpLegCut1.Controls.Add(grpLegCut)
        grpLegCut1.Location = New System.Drawing.Point(16, 374)
        grpLegCut1.Name = "grpLegCut1"
        grpLegCut1.Size = New System.Drawing.Size(142, 172)
        grpLegCut1.TabIndex = 29
        grpLegCut1.Text = "Pant Leg Style"
        grpLegCut.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut.Appearance.Options.UseBackColor = True
        grpLegCut.Controls.Add(optLegCut5)
        grpLegCut.Controls.Add(optLegCut4)
        grpLegCut.Controls.Add(optLegCut3)
        grpLegCut.Controls.Add(optLegCut2)
        grpLegCut.Controls.Add(optLegCut1)
        grpLegCut.Dock = System.Windows.Forms.DockStyle.Fill
        grpLegCut.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpLegCut.Location = New System.Drawing.Point(2, 23)
        grpLegCut.LookAndFeel.UseDefaultLookAndFeel = False
        grpLegCut.Name = "grpLegCut"
        grpLegCut.Size = New System.Drawing.Size(138, 147)
        grpLegCut.TabIndex = 0
        optLegCut5.Location = New System.Drawing.Point(11, 106)
        optLegCut5.Name = "optLegCut5"
        optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut5.Properties.Appearance.Options.UseFont = True
        optLegCut5.Properties.Caption = "Boot Cut"
        optLegCut5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut5.Properties.RadioGroupIndex = 1
        optLegCut5.Size = New System.Drawing.Size(90, 20)
        optLegCut5.TabIndex = 7
        optLegCut5.TabStop = False
        optLegCut5.Tag = "5"
        optLegCut4.Location = New System.Drawing.Point(11, 81)
        optLegCut4.Name = "optLegCut4"
        optLegCut4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut4.Properties.Appearance.Options.UseFont = True
        optLegCut4.Properties.Caption = "Straight"
        optLegCut4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut4.Properties.RadioGroupIndex = 1
        optLegCut4.Size = New System.Drawing.Size(90, 20)
        optLegCut4.TabIndex = 6
        optLegCut4.TabStop = False
        optLegCut4.Tag = "4"
        optLegCut3.Location = New System.Drawing.Point(12, 56)
        optLegCut3.Name = "optLegCut3"
        optLegCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut3.Properties.Appearance.Options.UseFont = True
        optLegCut3.Properties.Caption = "Flared"
        optLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut3.Properties.RadioGroupIndex = 1
        optLegCut3.Size = New System.Drawing.Size(90, 20)
        optLegCut3.TabIndex = 2
        optLegCut3.TabStop = False
        optLegCut3.Tag = "3"
        optLegCut2.Location = New System.Drawing.Point(12, 31)
        optLegCut2.Name = "optLegCut2"
        optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut2.Properties.Appearance.Options.UseFont = True
        optLegCut2.Properties.Caption = "Tapered"
        optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut2.Properties.RadioGroupIndex = 1
        optLegCut2.Size = New System.Drawing.Size(90, 20)
        optLegCut2.TabIndex = 1
        optLegCut2.TabStop = False
        optLegCut2.Tag = "2"
        optLegCut1.EditValue = True
        optLegCut1.Location = New System.Drawing.Point(12, 6)
        optLegCut1.Name = "optLegCut1"
        optLegCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut1.Properties.Appearance.Options.UseFont = True
        optLegCut1.Properties.Caption = "Slim Cut"
        optLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut1.Properties.RadioGroupIndex = 1
        optLegCut1.Size = New System.Drawing.Size(90, 20)
        optLegCut1.TabIndex = 0
        optLegCut1.Tag = "1"
        GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(XtraScrollableControl37)
        GroupControl4.Location = New System.Drawing.Point(16, 15)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New System.Drawing.Size(142, 155)
        GroupControl4.TabIndex = 28
        GroupControl4.Text = "Style"
        XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl37.Appearance.Options.UseBackColor = True
        XtraScrollableControl37.Controls.Add(optPStyle3)
        XtraScrollableControl37.Controls.Add(optPStyle2)
        XtraScrollableControl37.Controls.Add(optPStyle4)
        XtraScrollableControl37.Controls.Add(optPStyle1)
        XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl37.Name = "XtraScrollableControl37"
        XtraScrollableControl37.Size = New System.Drawing.Size(138, 130)
        XtraScrollableControl37.TabIndex = 0
        optPStyle3.Enabled = False
        optPStyle3.Location = New System.Drawing.Point(12, 61)
        optPStyle3.Name = "optPStyle3"
        optPStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle3.Properties.Appearance.Options.UseFont = True
        optPStyle3.Properties.Caption = "Gathered"
        optPStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle3.Properties.RadioGroupIndex = 1
        optPStyle3.Size = New System.Drawing.Size(89, 20)
        optPStyle3.TabIndex = 2
        optPStyle3.TabStop = False
        optPStyle3.Tag = "3"
        optPStyle2.Enabled = False
        optPStyle2.Location = New System.Drawing.Point(12, 33)
        optPStyle2.Name = "optPStyle2"
        optPStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle2.Properties.Appearance.Options.UseFont = True
        optPStyle2.Properties.Caption = "Princess"
        optPStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle2.Properties.RadioGroupIndex = 1
        optPStyle2.Size = New System.Drawing.Size(89, 20)
        optPStyle2.TabIndex = 1
        optPStyle2.TabStop = False
        optPStyle2.Tag = "2"
        optPStyle4.Location = New System.Drawing.Point(12, 89)
        optPStyle4.Name = "optPStyle4"
        optPStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle4.Properties.Appearance.Options.UseFont = True
        optPStyle4.Properties.Caption = "Culottes"
        optPStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle4.Properties.RadioGroupIndex = 1
        optPStyle4.Size = New System.Drawing.Size(89, 20)
        optPStyle4.TabIndex = 2
        optPStyle4.TabStop = False
        optPStyle4.Tag = "4"
        optPStyle1.EditValue = True
        optPStyle1.Location = New System.Drawing.Point(12, 4)
        optPStyle1.Name = "optPStyle1"
        optPStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle1.Properties.Appearance.Options.UseFont = True
        optPStyle1.Properties.Caption = "Classic"
        optPStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle1.Properties.RadioGroupIndex = 1
        optPStyle1.Size = New System.Drawing.Size(89, 20)
        optPStyle1.TabIndex = 0
        optPStyle1.Tag = "1"
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(310, 393)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(131, 153)
        GroupControl40.TabIndex = 27
        GroupControl40.Text = "Godet Style"
        XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(optGodetStyle3)
        XtraScrollableControl39.Controls.Add(optGodetStyle2)
        XtraScrollableControl39.Controls.Add(optGodetStyle1)
        XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(127, 128)
        XtraScrollableControl39.TabIndex = 0
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(10, 77)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(90, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(10, 44)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(111, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(11, 10)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(90, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        GroupControl2.Appearance.Options.UseBackColor = True
        GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl2.AppearanceCaption.Options.UseFont = True
        GroupControl2.Controls.Add(XtraScrollableControl49)
        GroupControl2.Location = New System.Drawing.Point(462, 15)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(223, 344)
        GroupControl2.TabIndex = 24
        GroupControl2.Text = "Settings"
        XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(LabelControl37)
        XtraScrollableControl49.Controls.Add(cmbPantHemMove)
        XtraScrollableControl49.Controls.Add(LabelControl84)
        XtraScrollableControl49.Controls.Add(LabelControl83)
        XtraScrollableControl49.Controls.Add(cmbFlare)
        XtraScrollableControl49.Controls.Add(LabelControl42)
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
        XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New System.Drawing.Size(219, 319)
        XtraScrollableControl49.TabIndex = 0
        LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl37.Appearance.Options.UseFont = True
        LabelControl37.Location = New System.Drawing.Point(16, 286)
        LabelControl37.Name = "LabelControl37"
        LabelControl37.Size = New System.Drawing.Size(96, 16)
        LabelControl37.TabIndex = 136
        LabelControl37.Text = "Hemline Move:"
        cmbPantHemMove.Location = New System.Drawing.Point(135, 283)
        cmbPantHemMove.Name = "cmbPantHemMove"
        cmbPantHemMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbPantHemMove.Properties.Appearance.Options.UseFont = True
        cmbPantHemMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbPantHemMove.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPantHemMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbPantHemMove.Properties.DropDownRows = 15
        cmbPantHemMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPantHemMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPantHemMove.Size = New System.Drawing.Size(62, 22)
        cmbPantHemMove.TabIndex = 135
        LabelControl84.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl84.Appearance.Options.UseBackColor = True
        LabelControl84.Appearance.Options.UseFont = True
        LabelControl84.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl84.Location = New System.Drawing.Point(25, 140)
        LabelControl84.Name = "LabelControl84"
        LabelControl84.Size = New System.Drawing.Size(150, 2)
        LabelControl84.TabIndex = 112
        LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl83.Appearance.Options.UseBackColor = True
        LabelControl83.Appearance.Options.UseFont = True
        LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl83.Location = New System.Drawing.Point(25, 66)
        LabelControl83.Name = "LabelControl83"
        LabelControl83.Size = New System.Drawing.Size(150, 2)
        LabelControl83.TabIndex = 111
        cmbFlare.Location = New System.Drawing.Point(135, 257)
        cmbFlare.Name = "cmbFlare"
        cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFlare.Properties.Appearance.Options.UseFont = True
        cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbFlare.Properties.DropDownRows = 15
        cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFlare.Size = New System.Drawing.Size(63, 22)
        cmbFlare.TabIndex = 59
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(17, 260)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(38, 16)
        LabelControl42.TabIndex = 58
        LabelControl42.Text = "Flare:"
        cmbKneeDepth.Location = New System.Drawing.Point(135, 231)
        cmbKneeDepth.Name = "cmbKneeDepth"
        cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbKneeDepth.Properties.DropDownRows = 15
        cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        cmbKneeDepth.TabIndex = 45
        cmbKneeWidth.Location = New System.Drawing.Point(136, 205)
        cmbKneeWidth.Name = "cmbKneeWidth"
        cmbKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        cmbKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbKneeWidth.Properties.DropDownRows = 15
        cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbKneeWidth.Size = New System.Drawing.Size(63, 22)
        cmbKneeWidth.TabIndex = 44
        cmbHemCir.Location = New System.Drawing.Point(136, 180)
        cmbHemCir.Name = "cmbHemCir"
        cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbHemCir.Properties.Appearance.Options.UseFont = True
        cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        cmbHemCir.Properties.DropDownRows = 15
    End Sub

#End Region

End Class
