Partial Public Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthnic))
        ' 
        ' cmbCollarSpread
        ' 
        cmbCollarSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarSpread.Properties.DropDownRows = 15
        cmbCollarSpread.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarSpread.Size = New Size(63, 22)
        cmbCollarSpread.TabIndex = 19
        ' 
        ' cmbCollarPoints
        ' 
        cmbCollarPoints.Location = New Point(130, 10)
        cmbCollarPoints.Name = "cmbCollarPoints"
        cmbCollarPoints.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cmbCollarPoints.Properties.Appearance.Options.UseFont = True
        cmbCollarPoints.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbCollarPoints.Properties.AppearanceDropDown.Options.UseFont = True
        cmbCollarPoints.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbCollarPoints.Properties.DropDownRows = 15
        cmbCollarPoints.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbCollarPoints.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbCollarPoints.Size = New Size(63, 22)
        cmbCollarPoints.TabIndex = 18
        ' 
        ' tabPocket
        ' 
        tabPocket.AutoScroll = True
        tabPocket.Controls.Add(optLPocket11)
        tabPocket.Controls.Add(GroupControl1)
        tabPocket.Controls.Add(optLPocket9)
        tabPocket.Controls.Add(optLPocket10)
        tabPocket.Controls.Add(GroupControl33)
        tabPocket.Controls.Add(optLPocket4)
        tabPocket.Controls.Add(optLPocket5)
        tabPocket.Controls.Add(optLPocket6)
        tabPocket.Controls.Add(optLPocket7)
        tabPocket.ImageOptions.Image = CType(resources.GetObject("tabPocket.ImageOptions.Image"), Image)
        tabPocket.Name = "tabPocket"
        tabPocket.Size = New Size(1078, 706)
        tabPocket.Text = "Pocket"
        ' 
        ' optLPocket11
        ' 
        optLPocket11.Location = New Point(704, 342)
        optLPocket11.Name = "optLPocket11"
        optLPocket11.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLPocket11.Properties.Appearance.Options.UseFont = True
        optLPocket11.Properties.Caption = "Inset"
        optLPocket11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket11.Properties.RadioGroupIndex = 1
        optLPocket11.Size = New Size(105, 20)
        optLPocket11.TabIndex = 145
        optLPocket11.TabStop = False
        optLPocket11.Tag = "11"
        optLPocket11.Visible = False
        ' 
        ' GroupControl1
        ' 
        GroupControl1.Appearance.BackColor = Color.White
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(XtraScrollableControl61)
        GroupControl1.Location = New Point(23, 21)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New Size(346, 570)
        GroupControl1.TabIndex = 144
        GroupControl1.Text = "Applied Pockets"
        ' 
        ' XtraScrollableControl61
        ' 
        XtraScrollableControl61.Appearance.BackColor = Color.White
        XtraScrollableControl61.Appearance.Options.UseBackColor = True
        XtraScrollableControl61.Controls.Add(LabelControl33)
        XtraScrollableControl61.Controls.Add(cmbPktWidth1)
        XtraScrollableControl61.Controls.Add(cmbPktHeight1)
        XtraScrollableControl61.Controls.Add(LabelControl34)
        XtraScrollableControl61.Controls.Add(LabelControl35)
        XtraScrollableControl61.Controls.Add(cmbPocket1)
        XtraScrollableControl61.Controls.Add(cmbPktWidth2)
        XtraScrollableControl61.Controls.Add(cmbPktHeight2)
        XtraScrollableControl61.Controls.Add(LabelControl36)
        XtraScrollableControl61.Controls.Add(cmbPocket8)
        XtraScrollableControl61.Controls.Add(cmbPocket2)
        XtraScrollableControl61.Controls.Add(LabelControl117)
        XtraScrollableControl61.Controls.Add(cmbPktWidth3)
        XtraScrollableControl61.Controls.Add(cmbPktHeight8)
        XtraScrollableControl61.Controls.Add(cmbPktHeight3)
        XtraScrollableControl61.Controls.Add(cmbPktWidth8)
        XtraScrollableControl61.Controls.Add(LabelControl118)
        XtraScrollableControl61.Controls.Add(cmbPocket7)
        XtraScrollableControl61.Controls.Add(cmbPocket3)
        XtraScrollableControl61.Controls.Add(LabelControl119)
        XtraScrollableControl61.Controls.Add(cmbPktWidth4)
        XtraScrollableControl61.Controls.Add(cmbPktHeight7)
        XtraScrollableControl61.Controls.Add(cmbPktHeight4)
        XtraScrollableControl61.Controls.Add(cmbPktWidth7)
        XtraScrollableControl61.Controls.Add(LabelControl120)
        XtraScrollableControl61.Controls.Add(cmbPocket6)
        XtraScrollableControl61.Controls.Add(cmbPocket4)
        XtraScrollableControl61.Controls.Add(LabelControl121)
        XtraScrollableControl61.Controls.Add(cmbPktWidth5)
        XtraScrollableControl61.Controls.Add(cmbPktHeight6)
        XtraScrollableControl61.Controls.Add(cmbPktHeight5)
        XtraScrollableControl61.Controls.Add(cmbPktWidth6)
        XtraScrollableControl61.Controls.Add(LabelControl122)
        XtraScrollableControl61.Controls.Add(cmbPocket5)
        XtraScrollableControl61.Dock = DockStyle.Fill
        XtraScrollableControl61.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        XtraScrollableControl61.Location = New Point(2, 23)
        XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl61.Name = "XtraScrollableControl61"
        XtraScrollableControl61.Size = New Size(342, 545)
        XtraScrollableControl61.TabIndex = 0
        ' 
        ' LabelControl33
        ' 
        LabelControl33.Appearance.Font = New Font("Verdana", 10F)
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.Location = New Point(18, 31)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New Size(64, 16)
        LabelControl33.TabIndex = 31
        LabelControl33.Text = "Pocket 1:"
        ' 
        ' cmbPktWidth1
        ' 
        cmbPktWidth1.Enabled = False
        cmbPktWidth1.Location = New Point(258, 56)
        cmbPktWidth1.Name = "cmbPktWidth1"
        cmbPktWidth1.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth1.Properties.Appearance.Options.UseFont = True
        cmbPktWidth1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth1.Properties.DropDownRows = 15
        cmbPktWidth1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth1.Size = New Size(63, 22)
        cmbPktWidth1.TabIndex = 29
        cmbPktWidth1.Tag = "1"
        ' 
        ' cmbPktHeight1
        ' 
        cmbPktHeight1.Enabled = False
        cmbPktHeight1.Location = New Point(182, 56)
        cmbPktHeight1.Name = "cmbPktHeight1"
        cmbPktHeight1.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight1.Properties.Appearance.Options.UseFont = True
        cmbPktHeight1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight1.Properties.DropDownRows = 15
        cmbPktHeight1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight1.Size = New Size(63, 22)
        cmbPktHeight1.TabIndex = 28
        cmbPktHeight1.Tag = "1"
        ' 
        ' LabelControl34
        ' 
        LabelControl34.Appearance.Font = New Font("Verdana", 10F)
        LabelControl34.Appearance.Options.UseFont = True
        LabelControl34.Location = New Point(271, 13)
        LabelControl34.Name = "LabelControl34"
        LabelControl34.Size = New Size(44, 16)
        LabelControl34.TabIndex = 30
        LabelControl34.Text = "Width:"
        ' 
        ' LabelControl35
        ' 
        LabelControl35.Appearance.Font = New Font("Verdana", 10F)
        LabelControl35.Appearance.Options.UseFont = True
        LabelControl35.Location = New Point(191, 13)
        LabelControl35.Name = "LabelControl35"
        LabelControl35.Size = New Size(48, 16)
        LabelControl35.TabIndex = 31
        LabelControl35.Text = "Height:"
        ' 
        ' cmbPocket1
        ' 
        cmbPocket1.Location = New Point(18, 56)
        cmbPocket1.Name = "cmbPocket1"
        cmbPocket1.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket1.Properties.Appearance.Options.UseFont = True
        cmbPocket1.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket1.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket1.Properties.DropDownRows = 25
        cmbPocket1.Size = New Size(148, 22)
        cmbPocket1.TabIndex = 20
        cmbPocket1.Tag = "1"
        ' 
        ' cmbPktWidth2
        ' 
        cmbPktWidth2.Enabled = False
        cmbPktWidth2.Location = New Point(258, 119)
        cmbPktWidth2.Name = "cmbPktWidth2"
        cmbPktWidth2.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth2.Properties.Appearance.Options.UseFont = True
        cmbPktWidth2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth2.Properties.DropDownRows = 15
        cmbPktWidth2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth2.Size = New Size(63, 22)
        cmbPktWidth2.TabIndex = 34
        cmbPktWidth2.Tag = "2"
        ' 
        ' cmbPktHeight2
        ' 
        cmbPktHeight2.Enabled = False
        cmbPktHeight2.Location = New Point(182, 119)
        cmbPktHeight2.Name = "cmbPktHeight2"
        cmbPktHeight2.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight2.Properties.Appearance.Options.UseFont = True
        cmbPktHeight2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight2.Properties.DropDownRows = 15
        cmbPktHeight2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight2.Size = New Size(63, 22)
        cmbPktHeight2.TabIndex = 33
        cmbPktHeight2.Tag = "2"
        ' 
        ' LabelControl36
        ' 
        LabelControl36.Appearance.Font = New Font("Verdana", 10F)
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.Location = New Point(18, 94)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New Size(64, 16)
        LabelControl36.TabIndex = 35
        LabelControl36.Text = "Pocket 2:"
        ' 
        ' cmbPocket8
        ' 
        cmbPocket8.Location = New Point(18, 497)
        cmbPocket8.Name = "cmbPocket8"
        cmbPocket8.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket8.Properties.Appearance.Options.UseFont = True
        cmbPocket8.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket8.Properties.DropDownRows = 25
        cmbPocket8.Size = New Size(148, 22)
        cmbPocket8.TabIndex = 56
        cmbPocket8.Tag = "8"
        ' 
        ' cmbPocket2
        ' 
        cmbPocket2.Location = New Point(18, 119)
        cmbPocket2.Name = "cmbPocket2"
        cmbPocket2.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket2.Properties.Appearance.Options.UseFont = True
        cmbPocket2.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket2.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket2.Properties.DropDownRows = 25
        cmbPocket2.Size = New Size(148, 22)
        cmbPocket2.TabIndex = 32
        cmbPocket2.Tag = "2"
        ' 
        ' LabelControl117
        ' 
        LabelControl117.Appearance.Font = New Font("Verdana", 10F)
        LabelControl117.Appearance.Options.UseFont = True
        LabelControl117.Location = New Point(18, 472)
        LabelControl117.Name = "LabelControl117"
        LabelControl117.Size = New Size(46, 16)
        LabelControl117.TabIndex = 59
        LabelControl117.Text = "Flap 4:"
        ' 
        ' cmbPktWidth3
        ' 
        cmbPktWidth3.Enabled = False
        cmbPktWidth3.Location = New Point(258, 182)
        cmbPktWidth3.Name = "cmbPktWidth3"
        cmbPktWidth3.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth3.Properties.Appearance.Options.UseFont = True
        cmbPktWidth3.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth3.Properties.DropDownRows = 15
        cmbPktWidth3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth3.Size = New Size(63, 22)
        cmbPktWidth3.TabIndex = 38
        cmbPktWidth3.Tag = "3"
        ' 
        ' cmbPktHeight8
        ' 
        cmbPktHeight8.Enabled = False
        cmbPktHeight8.Location = New Point(182, 497)
        cmbPktHeight8.Name = "cmbPktHeight8"
        cmbPktHeight8.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight8.Properties.Appearance.Options.UseFont = True
        cmbPktHeight8.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight8.Properties.DropDownRows = 15
        cmbPktHeight8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight8.Size = New Size(63, 22)
        cmbPktHeight8.TabIndex = 57
        cmbPktHeight8.Tag = "8"
        ' 
        ' cmbPktHeight3
        ' 
        cmbPktHeight3.Enabled = False
        cmbPktHeight3.Location = New Point(182, 182)
        cmbPktHeight3.Name = "cmbPktHeight3"
        cmbPktHeight3.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight3.Properties.Appearance.Options.UseFont = True
        cmbPktHeight3.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight3.Properties.DropDownRows = 15
        cmbPktHeight3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight3.Size = New Size(63, 22)
        cmbPktHeight3.TabIndex = 37
        cmbPktHeight3.Tag = "3"
        ' 
        ' cmbPktWidth8
        ' 
        cmbPktWidth8.Enabled = False
        cmbPktWidth8.Location = New Point(258, 497)
        cmbPktWidth8.Name = "cmbPktWidth8"
        cmbPktWidth8.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth8.Properties.Appearance.Options.UseFont = True
        cmbPktWidth8.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth8.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth8.Properties.DropDownRows = 15
        cmbPktWidth8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth8.Size = New Size(63, 22)
        cmbPktWidth8.TabIndex = 58
        cmbPktWidth8.Tag = "8"
        ' 
        ' LabelControl118
        ' 
        LabelControl118.Appearance.Font = New Font("Verdana", 10F)
        LabelControl118.Appearance.Options.UseFont = True
        LabelControl118.Location = New Point(18, 157)
        LabelControl118.Name = "LabelControl118"
        LabelControl118.Size = New Size(64, 16)
        LabelControl118.TabIndex = 39
        LabelControl118.Text = "Pocket 3:"
        ' 
        ' cmbPocket7
        ' 
        cmbPocket7.Location = New Point(18, 434)
        cmbPocket7.Name = "cmbPocket7"
        cmbPocket7.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket7.Properties.Appearance.Options.UseFont = True
        cmbPocket7.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket7.Properties.DropDownRows = 25
        cmbPocket7.Size = New Size(148, 22)
        cmbPocket7.TabIndex = 52
        cmbPocket7.Tag = "7"
        ' 
        ' cmbPocket3
        ' 
        cmbPocket3.Location = New Point(18, 182)
        cmbPocket3.Name = "cmbPocket3"
        cmbPocket3.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket3.Properties.Appearance.Options.UseFont = True
        cmbPocket3.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket3.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket3.Properties.DropDownRows = 25
        cmbPocket3.Size = New Size(148, 22)
        cmbPocket3.TabIndex = 36
        cmbPocket3.Tag = "3"
        ' 
        ' LabelControl119
        ' 
        LabelControl119.Appearance.Font = New Font("Verdana", 10F)
        LabelControl119.Appearance.Options.UseFont = True
        LabelControl119.Location = New Point(18, 409)
        LabelControl119.Name = "LabelControl119"
        LabelControl119.Size = New Size(46, 16)
        LabelControl119.TabIndex = 55
        LabelControl119.Text = "Flap 3:"
        ' 
        ' cmbPktWidth4
        ' 
        cmbPktWidth4.Enabled = False
        cmbPktWidth4.Location = New Point(258, 245)
        cmbPktWidth4.Name = "cmbPktWidth4"
        cmbPktWidth4.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth4.Properties.Appearance.Options.UseFont = True
        cmbPktWidth4.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth4.Properties.DropDownRows = 15
        cmbPktWidth4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth4.Size = New Size(63, 22)
        cmbPktWidth4.TabIndex = 42
        cmbPktWidth4.Tag = "4"
        ' 
        ' cmbPktHeight7
        ' 
        cmbPktHeight7.Enabled = False
        cmbPktHeight7.Location = New Point(182, 434)
        cmbPktHeight7.Name = "cmbPktHeight7"
        cmbPktHeight7.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight7.Properties.Appearance.Options.UseFont = True
        cmbPktHeight7.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight7.Properties.DropDownRows = 15
        cmbPktHeight7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight7.Size = New Size(63, 22)
        cmbPktHeight7.TabIndex = 53
        cmbPktHeight7.Tag = "7"
        ' 
        ' cmbPktHeight4
        ' 
        cmbPktHeight4.Enabled = False
        cmbPktHeight4.Location = New Point(182, 245)
        cmbPktHeight4.Name = "cmbPktHeight4"
        cmbPktHeight4.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight4.Properties.Appearance.Options.UseFont = True
        cmbPktHeight4.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight4.Properties.DropDownRows = 15
        cmbPktHeight4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight4.Size = New Size(63, 22)
        cmbPktHeight4.TabIndex = 41
        cmbPktHeight4.Tag = "4"
        ' 
        ' cmbPktWidth7
        ' 
        cmbPktWidth7.Enabled = False
        cmbPktWidth7.Location = New Point(258, 434)
        cmbPktWidth7.Name = "cmbPktWidth7"
        cmbPktWidth7.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth7.Properties.Appearance.Options.UseFont = True
        cmbPktWidth7.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth7.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth7.Properties.DropDownRows = 15
        cmbPktWidth7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth7.Size = New Size(63, 22)
        cmbPktWidth7.TabIndex = 54
        cmbPktWidth7.Tag = "7"
        ' 
        ' LabelControl120
        ' 
        LabelControl120.Appearance.Font = New Font("Verdana", 10F)
        LabelControl120.Appearance.Options.UseFont = True
        LabelControl120.Location = New Point(18, 220)
        LabelControl120.Name = "LabelControl120"
        LabelControl120.Size = New Size(64, 16)
        LabelControl120.TabIndex = 43
        LabelControl120.Text = "Pocket 4:"
        ' 
        ' cmbPocket6
        ' 
        cmbPocket6.Location = New Point(18, 371)
        cmbPocket6.Name = "cmbPocket6"
        cmbPocket6.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket6.Properties.Appearance.Options.UseFont = True
        cmbPocket6.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket6.Properties.DropDownRows = 25
        cmbPocket6.Size = New Size(148, 22)
        cmbPocket6.TabIndex = 48
        cmbPocket6.Tag = "6"
        ' 
        ' cmbPocket4
        ' 
        cmbPocket4.Location = New Point(18, 245)
        cmbPocket4.Name = "cmbPocket4"
        cmbPocket4.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket4.Properties.Appearance.Options.UseFont = True
        cmbPocket4.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket4.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket4.Properties.DropDownRows = 25
        cmbPocket4.Size = New Size(148, 22)
        cmbPocket4.TabIndex = 40
        cmbPocket4.Tag = "4"
        ' 
        ' LabelControl121
        ' 
        LabelControl121.Appearance.Font = New Font("Verdana", 10F)
        LabelControl121.Appearance.Options.UseFont = True
        LabelControl121.Location = New Point(18, 346)
        LabelControl121.Name = "LabelControl121"
        LabelControl121.Size = New Size(46, 16)
        LabelControl121.TabIndex = 51
        LabelControl121.Text = "Flap 2:"
        ' 
        ' cmbPktWidth5
        ' 
        cmbPktWidth5.Enabled = False
        cmbPktWidth5.Location = New Point(258, 308)
        cmbPktWidth5.Name = "cmbPktWidth5"
        cmbPktWidth5.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth5.Properties.Appearance.Options.UseFont = True
        cmbPktWidth5.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth5.Properties.DropDownRows = 15
        cmbPktWidth5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth5.Size = New Size(63, 22)
        cmbPktWidth5.TabIndex = 46
        cmbPktWidth5.Tag = "5"
        ' 
        ' cmbPktHeight6
        ' 
        cmbPktHeight6.Enabled = False
        cmbPktHeight6.Location = New Point(182, 371)
        cmbPktHeight6.Name = "cmbPktHeight6"
        cmbPktHeight6.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight6.Properties.Appearance.Options.UseFont = True
        cmbPktHeight6.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight6.Properties.DropDownRows = 15
        cmbPktHeight6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight6.Size = New Size(63, 22)
        cmbPktHeight6.TabIndex = 49
        cmbPktHeight6.Tag = "6"
        ' 
        ' cmbPktHeight5
        ' 
        cmbPktHeight5.Enabled = False
        cmbPktHeight5.Location = New Point(182, 308)
        cmbPktHeight5.Name = "cmbPktHeight5"
        cmbPktHeight5.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        cmbPktHeight5.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktHeight5.Properties.DropDownRows = 15
        cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktHeight5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktHeight5.Size = New Size(63, 22)
        cmbPktHeight5.TabIndex = 45
        cmbPktHeight5.Tag = "5"
        ' 
        ' cmbPktWidth6
        ' 
        cmbPktWidth6.Enabled = False
        cmbPktWidth6.Location = New Point(258, 371)
        cmbPktWidth6.Name = "cmbPktWidth6"
        cmbPktWidth6.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        cmbPktWidth6.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPktWidth6.Properties.DropDownRows = 15
        cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbPktWidth6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbPktWidth6.Size = New Size(63, 22)
        cmbPktWidth6.TabIndex = 50
        cmbPktWidth6.Tag = "6"
        ' 
        ' LabelControl122
        ' 
        LabelControl122.Appearance.Font = New Font("Verdana", 10F)
        LabelControl122.Appearance.Options.UseFont = True
        LabelControl122.Location = New Point(18, 283)
        LabelControl122.Name = "LabelControl122"
        LabelControl122.Size = New Size(46, 16)
        LabelControl122.TabIndex = 47
        LabelControl122.Text = "Flap 1:"
        ' 
        ' cmbPocket5
        ' 
        cmbPocket5.Location = New Point(18, 308)
        cmbPocket5.Name = "cmbPocket5"
        cmbPocket5.Properties.Appearance.Font = New Font("Verdana", 10F)
        cmbPocket5.Properties.Appearance.Options.UseFont = True
        cmbPocket5.Properties.AppearanceDropDown.Font = New Font("Verdana", 10F)
        cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPocket5.Properties.DropDownRows = 25
        cmbPocket5.Size = New Size(148, 22)
        cmbPocket5.TabIndex = 44
        cmbPocket5.Tag = "5"
        ' 
        ' optLPocket9
        ' 
        optLPocket9.Location = New Point(718, 279)
        optLPocket9.Name = "optLPocket9"
        optLPocket9.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLPocket9.Properties.Appearance.Options.UseFont = True
        optLPocket9.Properties.Caption = "Jeans"
        optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket9.Properties.RadioGroupIndex = 1
        optLPocket9.Size = New Size(105, 20)
        optLPocket9.TabIndex = 44
        optLPocket9.TabStop = False
        optLPocket9.Tag = "9"
        optLPocket9.Visible = False
        ' 
        ' optLPocket10
        ' 
        optLPocket10.Location = New Point(718, 174)
        optLPocket10.Name = "optLPocket10"
        optLPocket10.Properties.Appearance.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        optLPocket10.Properties.Appearance.Options.UseFont = True
        optLPocket10.Properties.Caption = "Front Hip"
        optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        optLPocket10.Properties.RadioGroupIndex = 1
        optLPocket10.Size = New Size(105, 20)
        optLPocket10.TabIndex = 38
        optLPocket10.TabStop = False
        optLPocket10.Tag = "10"
        optLPocket10.Visible = False
        ' 
        ' GroupControl33
        ' 
        GroupControl33.Appearance.BackColor = Color.White
        GroupControl33.Appearance.Options.UseBackColor = True
        GroupControl33.AppearanceCaption.Font = New Font("Verdana", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupControl33.AppearanceCaption.Options.UseFont = True
        GroupControl33.Controls.Add(XtraScrollableControl32)
        GroupControl33.Location = New Point(387, 21)
        GroupControl33.Name = "GroupControl33"
        GroupControl33.Size = New Size(196, 364)
        GroupControl33.TabIndex = 16
        GroupControl33.Text = "Integrated Pocket"
        ' 
        ' XtraScrollableControl32
        ' 
        XtraScrollableControl32.Appearance.BackColor = Color.White
        XtraScrollableControl32.Appearance.Options.UseBackColor = True
        XtraScrollableControl32.Controls.Add(optLPocket8)
        XtraScrollableControl32.Controls.Add(optLPocket3)
        XtraScrollableControl32.Controls.Add(optLPocket2)
        XtraScrollableControl32.Controls.Add(optLPocket1)
        XtraScrollableControl32.Controls.Add(optLPocket0)
        XtraScrollableControl32.Controls.Add(cmbLPocketHeight)
        XtraScrollableControl32.Controls.Add(LabelControl28)
        XtraScrollableControl32.Controls.Add(LabelControl32)
    End Sub

End Class
