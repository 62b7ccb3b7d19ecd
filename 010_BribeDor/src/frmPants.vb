Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports System.Data.SqlServerCe
Imports CADEngineCameo.NET
Imports DevExpress.XtraEditors
Imports PLUSManaged
Imports DevExpress.XtraBars
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraNavBar
Imports CADEngineCameo.NET.Core
Imports DevExpress.XtraCharts
Imports OutlookBar
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.StyleFormatConditions
Imports System.Math
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Data
Imports DevExpress.Data
Imports uc_SeamLib2008.SeamLib
Imports uc_SeamLib2008
Imports BribeDor.Help

Partial Public Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'cmbFlare
        '
        Me.cmbFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlare.Properties.DropDownRows = 15
        Me.cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlare.Size = New System.Drawing.Size(63, 22)
        Me.cmbFlare.TabIndex = 71
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Location = New System.Drawing.Point(10, 11)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(73, 16)
        Me.LabelControl42.TabIndex = 70
        Me.LabelControl42.Text = "Pant Flare:"
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(645, 616)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(75, 40)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl40)
        Me.GroupControl4.Location = New System.Drawing.Point(264, 134)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(211, 116)
        Me.GroupControl4.TabIndex = 28
        Me.GroupControl4.Text = "Dart Position"
        '
        'XtraScrollableControl40
        '
        Me.XtraScrollableControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl40.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl40.Controls.Add(Me.cmbBDartPosition)
        Me.XtraScrollableControl40.Controls.Add(Me.cmbFDartPosition)
        Me.XtraScrollableControl40.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl40.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl40.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl40.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl40.Name = "XtraScrollableControl40"
        Me.XtraScrollableControl40.Size = New System.Drawing.Size(207, 91)
        Me.XtraScrollableControl40.TabIndex = 0
        '
        'cmbBDartPosition
        '
        Me.cmbBDartPosition.Location = New System.Drawing.Point(126, 49)
        Me.cmbBDartPosition.Name = "cmbBDartPosition"
        Me.cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBDartPosition.Properties.DropDownRows = 15
        Me.cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbBDartPosition.TabIndex = 35
        '
        'cmbFDartPosition
        '
        Me.cmbFDartPosition.Location = New System.Drawing.Point(126, 14)
        Me.cmbFDartPosition.Name = "cmbFDartPosition"
        Me.cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFDartPosition.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFDartPosition.Properties.DropDownRows = 15
        Me.cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        Me.cmbFDartPosition.TabIndex = 34
        '
        'LabelControl63
        '
        Me.LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl63.Appearance.Options.UseFont = True
        Me.LabelControl63.Location = New System.Drawing.Point(9, 47)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl63.TabIndex = 29
        Me.LabelControl63.Text = "1st Back Dart:"
        '
        'LabelControl75
        '
        Me.LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl75.Appearance.Options.UseFont = True
        Me.LabelControl75.Location = New System.Drawing.Point(9, 12)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(100, 16)
        Me.LabelControl75.TabIndex = 28
        Me.LabelControl75.Text = "1st Front Dart:"
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(645, 570)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(75, 40)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl3.Location = New System.Drawing.Point(264, 257)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(211, 307)
        Me.GroupControl3.TabIndex = 25
        Me.GroupControl3.Text = "Settings"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.cmbZipperType)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl27)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbPleatWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbPanelWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(207, 282)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'cmbZipperType
        '
        Me.cmbZipperType.EditValue = "Centered"
        Me.cmbZipperType.Location = New System.Drawing.Point(29, 238)
        Me.cmbZipperType.Name = "cmbZipperType"
        Me.cmbZipperType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZipperType.Properties.Appearance.Options.UseFont = True
        Me.cmbZipperType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbZipperType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbZipperType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZipperType.Properties.DropDownRows = 15
        Me.cmbZipperType.Properties.Items.AddRange(New Object() {"Centered", "Lapped", "Invisible", "Separating"})
        Me.cmbZipperType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbZipperType.Size = New System.Drawing.Size(160, 22)
        Me.cmbZipperType.TabIndex = 146
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(11, 208)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl27.TabIndex = 145
        Me.LabelControl27.Text = "Zipper Type:"
        '
        'cmbWaistband
        '
        Me.cmbWaistband.Location = New System.Drawing.Point(125, 169)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistband.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistband.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbWaistband.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistband.Properties.DropDownRows = 15
        Me.cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistband.Size = New System.Drawing.Size(63, 22)
        Me.cmbWaistband.TabIndex = 85
        '
        'LabelControl61
        '
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl61.Appearance.Options.UseFont = True
        Me.LabelControl61.Location = New System.Drawing.Point(12, 173)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl61.TabIndex = 84
        Me.LabelControl61.Text = "Waistline Width:"
        '
        'cmbPleatWidth
        '
        Me.cmbPleatWidth.Enabled = False
        Me.cmbPleatWidth.Location = New System.Drawing.Point(125, 143)
        Me.cmbPleatWidth.Name = "cmbPleatWidth"
        Me.cmbPleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPleatWidth.Properties.DropDownRows = 15
        Me.cmbPleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPleatWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPleatWidth.TabIndex = 83
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(12, 147)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl60.TabIndex = 82
        Me.LabelControl60.Text = "Pleat Width:"
        '
        'cmbPanelWidth
        '
        Me.cmbPanelWidth.Enabled = False
        Me.cmbPanelWidth.Location = New System.Drawing.Point(125, 117)
        Me.cmbPanelWidth.Name = "cmbPanelWidth"
        Me.cmbPanelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPanelWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbPanelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPanelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPanelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPanelWidth.Properties.DropDownRows = 15
        Me.cmbPanelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPanelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPanelWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbPanelWidth.TabIndex = 81
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(12, 121)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl59.TabIndex = 80
        Me.LabelControl59.Text = "Panel Width:"
        '
        'cmbKneeDepth
        '
        Me.cmbKneeDepth.Location = New System.Drawing.Point(125, 91)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.DropDownRows = 15
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(63, 22)
        Me.cmbKneeDepth.TabIndex = 45
        '
        'cmbKneeWidth
        '
        Me.cmbKneeWidth.Location = New System.Drawing.Point(126, 65)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKneeWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeWidth.Properties.DropDownRows = 15
        Me.cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeWidth.Size = New System.Drawing.Size(63, 22)
        Me.cmbKneeWidth.TabIndex = 44
        '
        'cmbHemCir
        '
        Me.cmbHemCir.Location = New System.Drawing.Point(126, 40)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHemCir.Properties.DropDownRows = 15
        Me.cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHemCir.Size = New System.Drawing.Size(63, 22)
        Me.cmbHemCir.TabIndex = 43
        '
        'LabelControl96
        '
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Location = New System.Drawing.Point(12, 94)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl96.TabIndex = 42
        Me.LabelControl96.Text = "Knee Depth"
        '
        'LabelControl98
        '
        Me.LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl98.Appearance.Options.UseFont = True
        Me.LabelControl98.Location = New System.Drawing.Point(12, 68)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl98.TabIndex = 41
        Me.LabelControl98.Text = "Knee Width:"
        '
        'LabelControl99
        '
        Me.LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl99.Appearance.Options.UseFont = True
        Me.LabelControl99.Location = New System.Drawing.Point(11, 43)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl99.TabIndex = 40
        Me.LabelControl99.Text = "Hem Circum:"
        '
        'LabelControl100
        '
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(11, 16)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(103, 16)
        Me.LabelControl100.TabIndex = 39
        Me.LabelControl100.Text = "Inseam Length:"
        '
        'cmbLength
        '
        Me.cmbLength.Location = New System.Drawing.Point(126, 13)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.DropDownRows = 15
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbLength.TabIndex = 38
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl2.Location = New System.Drawing.Point(15, 270)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(227, 407)
        Me.GroupControl2.TabIndex = 21
        Me.GroupControl2.Text = "Adjustments"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbPantHemMove)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl79)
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
        Me.XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(223, 382)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(17, 42)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl11.TabIndex = 136
        Me.LabelControl11.Text = "Hemline Move:"
        '
        'cmbPantHemMove
        '
        Me.cmbPantHemMove.Location = New System.Drawing.Point(141, 39)
        Me.cmbPantHemMove.Name = "cmbPantHemMove"
        Me.cmbPantHemMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPantHemMove.Properties.Appearance.Options.UseFont = True
        Me.cmbPantHemMove.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPantHemMove.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPantHemMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantHemMove.Properties.DropDownRows = 15
        Me.cmbPantHemMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantHemMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantHemMove.Size = New System.Drawing.Size(63, 22)
        Me.cmbPantHemMove.TabIndex = 135
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(31, 79)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl2.TabIndex = 114
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(31, 187)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl1.TabIndex = 113
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseBackColor = True
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl83.Location = New System.Drawing.Point(31, 269)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl83.TabIndex = 112
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(141, 340)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbHipDepth.TabIndex = 37
        '
        'LabelControl79
        '
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(17, 343)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 36
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'cmbBCrotchExt
        '
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(142, 231)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbBCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.DropDownRows = 15
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(62, 22)
        Me.cmbBCrotchExt.TabIndex = 34
        '
        'cmbFCrotchExt
        '
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(142, 206)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFCrotchExt.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.DropDownRows = 15
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(62, 22)
        Me.cmbFCrotchExt.TabIndex = 33
        '
        'cmbHipShape
        '
        Me.cmbHipShape.Location = New System.Drawing.Point(142, 314)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHipShape.Properties.Appearance.Options.UseFont = True
        Me.cmbHipShape.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbHipShape.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipShape.Properties.DropDownRows = 15
        Me.cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipShape.Size = New System.Drawing.Size(62, 22)
        Me.cmbHipShape.TabIndex = 32
        '
        'cmbSsDrop
        '
        Me.cmbSsDrop.Location = New System.Drawing.Point(142, 147)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSsDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.DropDownRows = 15
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(62, 22)
        Me.cmbSsDrop.TabIndex = 32
        '
        'cmbLowWaist
        '
        Me.cmbLowWaist.Location = New System.Drawing.Point(142, 288)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLowWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.DropDownRows = 15
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(62, 22)
        Me.cmbLowWaist.TabIndex = 31
        '
        'cmbCbDrop
        '
        Me.cmbCbDrop.Location = New System.Drawing.Point(142, 121)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCbDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCbDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCbDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbDrop.Properties.DropDownRows = 15
        Me.cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbDrop.Size = New System.Drawing.Size(62, 22)
        Me.cmbCbDrop.TabIndex = 31
        '
        'cmbCfDrop
        '
        Me.cmbCfDrop.Location = New System.Drawing.Point(142, 96)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCfDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCfDrop.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbCfDrop.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfDrop.Properties.DropDownRows = 15
        Me.cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfDrop.Size = New System.Drawing.Size(62, 22)
        Me.cmbCfDrop.TabIndex = 30
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(18, 234)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Back Crotch Ext:"
        '
        'LabelControl72
        '
        Me.LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl72.Appearance.Options.UseFont = True
        Me.LabelControl72.Location = New System.Drawing.Point(18, 317)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl72.TabIndex = 26
        Me.LabelControl72.Text = "Hip Shape:"
        '
        'LabelControl73
        '
        Me.LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl73.Appearance.Options.UseFont = True
        Me.LabelControl73.Location = New System.Drawing.Point(18, 209)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(116, 16)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Front Crotch Ext:"
        '
        'LabelControl74
        '
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(16, 291)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Pant Waist:"
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(18, 150)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(112, 16)
    End Sub

End Class
