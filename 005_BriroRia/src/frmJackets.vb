Imports CADEngineCameoDotNet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Layout
Imports PLUSManaged


Partial Public Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart4()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
    Me.XtraScrollableControl55.Size = New System.Drawing.Size(130, 70)
    Me.XtraScrollableControl55.TabIndex = 0
    Me.optHemSweep2.Location = New System.Drawing.Point(10, 38)
    Me.optHemSweep2.Name = "optHemSweep2"
    Me.optHemSweep2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optHemSweep2.Properties.Appearance.Options.UseFont = True
    Me.optHemSweep2.Properties.Caption = "Flared"
    Me.optHemSweep2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optHemSweep2.Properties.RadioGroupIndex = 1
    Me.optHemSweep2.Size = New System.Drawing.Size(90, 20)
    Me.optHemSweep2.TabIndex = 1
    Me.optHemSweep2.TabStop = False
    Me.optHemSweep2.Tag = "2"
    Me.optHemSweep1.EditValue = True
    Me.optHemSweep1.Location = New System.Drawing.Point(9, 8)
    Me.optHemSweep1.Name = "optHemSweep1"
    Me.optHemSweep1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optHemSweep1.Properties.Appearance.Options.UseFont = True
    Me.optHemSweep1.Properties.Caption = "Straight"
    Me.optHemSweep1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optHemSweep1.Properties.RadioGroupIndex = 1
    Me.optHemSweep1.Size = New System.Drawing.Size(90, 20)
    Me.optHemSweep1.TabIndex = 0
    Me.optHemSweep1.Tag = "1"
    Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl12.Appearance.Options.UseBackColor = True
    Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl12.AppearanceCaption.Options.UseFont = True
    Me.GroupControl12.Controls.Add(Me.XtraScrollableControl59)
    Me.GroupControl12.Location = New System.Drawing.Point(646, 14)
    Me.GroupControl12.Name = "GroupControl12"
    Me.GroupControl12.Size = New System.Drawing.Size(125, 213)
    Me.GroupControl12.TabIndex = 25
    Me.GroupControl12.Text = "Jacket Length"
    Me.XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl59.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength6)
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength5)
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength4)
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength3)
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength2)
    Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength1)
    Me.XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl59.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl59.Name = "XtraScrollableControl59"
    Me.XtraScrollableControl59.Size = New System.Drawing.Size(121, 188)
    Me.XtraScrollableControl59.TabIndex = 0
    Me.optSheathLength6.Location = New System.Drawing.Point(9, 152)
    Me.optSheathLength6.Name = "optSheathLength6"
    Me.optSheathLength6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength6.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength6.Properties.Caption = "Floor"
    Me.optSheathLength6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength6.Properties.RadioGroupIndex = 1
    Me.optSheathLength6.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength6.TabIndex = 5
    Me.optSheathLength6.TabStop = False
    Me.optSheathLength6.Tag = "6"
    Me.optSheathLength5.Location = New System.Drawing.Point(9, 124)
    Me.optSheathLength5.Name = "optSheathLength5"
    Me.optSheathLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength5.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength5.Properties.Caption = "Maxi"
    Me.optSheathLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength5.Properties.RadioGroupIndex = 1
    Me.optSheathLength5.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength5.TabIndex = 4
    Me.optSheathLength5.TabStop = False
    Me.optSheathLength5.Tag = "5"
    Me.optSheathLength4.Location = New System.Drawing.Point(9, 96)
    Me.optSheathLength4.Name = "optSheathLength4"
    Me.optSheathLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength4.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength4.Properties.Caption = "Midi"
    Me.optSheathLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength4.Properties.RadioGroupIndex = 1
    Me.optSheathLength4.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength4.TabIndex = 3
    Me.optSheathLength4.TabStop = False
    Me.optSheathLength4.Tag = "4"
    Me.optSheathLength3.Location = New System.Drawing.Point(9, 68)
    Me.optSheathLength3.Name = "optSheathLength3"
    Me.optSheathLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength3.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength3.Properties.Caption = "Knee"
    Me.optSheathLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength3.Properties.RadioGroupIndex = 1
    Me.optSheathLength3.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength3.TabIndex = 2
    Me.optSheathLength3.TabStop = False
    Me.optSheathLength3.Tag = "3"
    Me.optSheathLength2.Location = New System.Drawing.Point(9, 40)
    Me.optSheathLength2.Name = "optSheathLength2"
    Me.optSheathLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength2.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength2.Properties.Caption = "Mini"
    Me.optSheathLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength2.Properties.RadioGroupIndex = 1
    Me.optSheathLength2.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength2.TabIndex = 1
    Me.optSheathLength2.TabStop = False
    Me.optSheathLength2.Tag = "2"
    Me.optSheathLength1.EditValue = True
    Me.optSheathLength1.Location = New System.Drawing.Point(9, 12)
    Me.optSheathLength1.Name = "optSheathLength1"
    Me.optSheathLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optSheathLength1.Properties.Appearance.Options.UseFont = True
    Me.optSheathLength1.Properties.Caption = "Short"
    Me.optSheathLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optSheathLength1.Properties.RadioGroupIndex = 1
    Me.optSheathLength1.Size = New System.Drawing.Size(68, 20)
    Me.optSheathLength1.TabIndex = 0
    Me.optSheathLength1.Tag = "1"
    Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl3.Appearance.Options.UseBackColor = True
    Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl3.AppearanceCaption.Options.UseFont = True
    Me.GroupControl3.Controls.Add(Me.XtraScrollableControl48)
    Me.GroupControl3.Location = New System.Drawing.Point(645, 249)
    Me.GroupControl3.Name = "GroupControl3"
    Me.GroupControl3.Size = New System.Drawing.Size(126, 93)
    Me.GroupControl3.TabIndex = 27
    Me.GroupControl3.Text = "Center Back"
    Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl48.Controls.Add(Me.optCbBack2)
    Me.XtraScrollableControl48.Controls.Add(Me.optCbBack1)
    Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
    Me.XtraScrollableControl48.Size = New System.Drawing.Size(122, 68)
    Me.XtraScrollableControl48.TabIndex = 0
    Me.optCbBack2.Location = New System.Drawing.Point(10, 33)
    Me.optCbBack2.Name = "optCbBack2"
    Me.optCbBack2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optCbBack2.Properties.Appearance.Options.UseFont = True
    Me.optCbBack2.Properties.Caption = "Shaped"
    Me.optCbBack2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optCbBack2.Properties.RadioGroupIndex = 1
    Me.optCbBack2.Size = New System.Drawing.Size(79, 20)
    Me.optCbBack2.TabIndex = 1
    Me.optCbBack2.TabStop = False
    Me.optCbBack2.Tag = "2"
    Me.optCbBack1.EditValue = True
    Me.optCbBack1.Location = New System.Drawing.Point(10, 8)
    Me.optCbBack1.Name = "optCbBack1"
    Me.optCbBack1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optCbBack1.Properties.Appearance.Options.UseFont = True
    Me.optCbBack1.Properties.Caption = "Straight"
    Me.optCbBack1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optCbBack1.Properties.RadioGroupIndex = 1
    Me.optCbBack1.Size = New System.Drawing.Size(79, 20)
    Me.optCbBack1.TabIndex = 0
    Me.optCbBack1.Tag = "1"
    Me.tabDarts.AutoScroll = True
    Me.tabDarts.Controls.Add(Me.GroupControl4)
    Me.tabDarts.Controls.Add(Me.GroupControl36)
    Me.tabDarts.Controls.Add(Me.GroupControl37)
    Me.tabDarts.Controls.Add(Me.grpUBDarts)
    Me.tabDarts.Controls.Add(Me.GroupControl14)
    Me.tabDarts.Controls.Add(Me.grpUFDarts)
    Me.tabDarts.Controls.Add(Me.GroupControl17)
    Me.tabDarts.Controls.Add(Me.GroupControl16)
    Me.tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
    Me.tabDarts.Name = "tabDarts"
    Me.tabDarts.Size = New System.Drawing.Size(824, 706)
    Me.tabDarts.Text = "Darts"
    Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl4.Appearance.Options.UseBackColor = True
    Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl4.AppearanceCaption.Options.UseFont = True
    Me.GroupControl4.Controls.Add(Me.XtraScrollableControl34)
    Me.GroupControl4.Location = New System.Drawing.Point(387, 102)
    Me.GroupControl4.Name = "GroupControl4"
    Me.GroupControl4.Size = New System.Drawing.Size(202, 97)
    Me.GroupControl4.TabIndex = 26
    Me.GroupControl4.Text = "Torso Dart Position"
    Me.XtraScrollableControl34.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl34.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl34.Controls.Add(Me.cmbBTorsoDartPos)
    Me.XtraScrollableControl34.Controls.Add(Me.LabelControl38)
    Me.XtraScrollableControl34.Controls.Add(Me.cmbFTorsoDartPos)
    Me.XtraScrollableControl34.Controls.Add(Me.LabelControl50)
    Me.XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl34.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl34.Name = "XtraScrollableControl34"
    Me.XtraScrollableControl34.Size = New System.Drawing.Size(198, 72)
    Me.XtraScrollableControl34.TabIndex = 0
    Me.cmbBTorsoDartPos.Location = New System.Drawing.Point(116, 38)
    Me.cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
    Me.cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
    Me.cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBTorsoDartPos.Properties.DropDownRows = 15
    Me.cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBTorsoDartPos.Size = New System.Drawing.Size(64, 22)
    Me.cmbBTorsoDartPos.TabIndex = 41
    Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl38.Appearance.Options.UseFont = True
    Me.LabelControl38.Location = New System.Drawing.Point(9, 40)
    Me.LabelControl38.Name = "LabelControl38"
    Me.LabelControl38.Size = New System.Drawing.Size(90, 16)
    Me.LabelControl38.TabIndex = 39
    Me.LabelControl38.Text = "1st Back Dart"
    Me.cmbFTorsoDartPos.Location = New System.Drawing.Point(116, 12)
    Me.cmbFTorsoDartPos.Name = "cmbFTorsoDartPos"
    Me.cmbFTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFTorsoDartPos.Properties.Appearance.Options.UseFont = True
    Me.cmbFTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFTorsoDartPos.Properties.DropDownRows = 15
    Me.cmbFTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFTorsoDartPos.Size = New System.Drawing.Size(64, 22)
    Me.cmbFTorsoDartPos.TabIndex = 34
    Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl50.Appearance.Options.UseFont = True
    Me.LabelControl50.Location = New System.Drawing.Point(9, 15)
    Me.LabelControl50.Name = "LabelControl50"
    Me.LabelControl50.Size = New System.Drawing.Size(100, 16)
    Me.LabelControl50.TabIndex = 28
    Me.LabelControl50.Text = "1st Front Dart:"
    Me.GroupControl36.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl36.Appearance.Options.UseBackColor = True
    Me.GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl36.AppearanceCaption.Options.UseFont = True
    Me.GroupControl36.Controls.Add(Me.XtraScrollableControl35)
    Me.GroupControl36.Location = New System.Drawing.Point(387, 213)
    Me.GroupControl36.Name = "GroupControl36"
    Me.GroupControl36.Size = New System.Drawing.Size(202, 156)
    Me.GroupControl36.TabIndex = 25
    Me.GroupControl36.Text = "Dart Lengths"
    Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
    Me.XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
    Me.XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
    Me.XtraScrollableControl35.Controls.Add(Me.LabelControl45)
    Me.XtraScrollableControl35.Controls.Add(Me.LabelControl46)
    Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
    Me.XtraScrollableControl35.Controls.Add(Me.LabelControl48)
    Me.XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
    Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
    Me.XtraScrollableControl35.Size = New System.Drawing.Size(198, 131)
    Me.XtraScrollableControl35.TabIndex = 0
    Me.cmbBLDartLength.Location = New System.Drawing.Point(121, 89)
    Me.cmbBLDartLength.Name = "cmbBLDartLength"
    Me.cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbBLDartLength.Properties.Appearance.Options.UseFont = True
    Me.cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBLDartLength.Properties.DropDownRows = 15
    Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBLDartLength.Size = New System.Drawing.Size(64, 22)
    Me.cmbBLDartLength.TabIndex = 32
    Me.cmbBUDartLength.Location = New System.Drawing.Point(121, 63)
    Me.cmbBUDartLength.Name = "cmbBUDartLength"
    Me.cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbBUDartLength.Properties.Appearance.Options.UseFont = True
    Me.cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbBUDartLength.Properties.DropDownRows = 15
    Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbBUDartLength.Size = New System.Drawing.Size(64, 22)
    Me.cmbBUDartLength.TabIndex = 31
    Me.cmbFLDartLength.Location = New System.Drawing.Point(121, 38)
    Me.cmbFLDartLength.Name = "cmbFLDartLength"
    Me.cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFLDartLength.Properties.Appearance.Options.UseFont = True
    Me.cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFLDartLength.Properties.DropDownRows = 15
    Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFLDartLength.Size = New System.Drawing.Size(64, 22)
    Me.cmbFLDartLength.TabIndex = 30
    Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl45.Appearance.Options.UseFont = True
    Me.LabelControl45.Location = New System.Drawing.Point(14, 92)
    Me.LabelControl45.Name = "LabelControl45"
    Me.LabelControl45.Size = New System.Drawing.Size(81, 16)
    Me.LabelControl45.TabIndex = 26
    Me.LabelControl45.Text = "Lower Back:"
    Me.LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl46.Appearance.Options.UseFont = True
    Me.LabelControl46.Location = New System.Drawing.Point(14, 66)
    Me.LabelControl46.Name = "LabelControl46"
    Me.LabelControl46.Size = New System.Drawing.Size(80, 16)
    Me.LabelControl46.TabIndex = 25
    Me.LabelControl46.Text = "Upper Back:"
    Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl47.Appearance.Options.UseFont = True
    Me.LabelControl47.Location = New System.Drawing.Point(13, 41)
    Me.LabelControl47.Name = "LabelControl47"
    Me.LabelControl47.Size = New System.Drawing.Size(85, 16)
    Me.LabelControl47.TabIndex = 24
    Me.LabelControl47.Text = "Lower Front:"
    Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl48.Appearance.Options.UseFont = True
    Me.LabelControl48.Location = New System.Drawing.Point(13, 15)
    Me.LabelControl48.Name = "LabelControl48"
    Me.LabelControl48.Size = New System.Drawing.Size(84, 16)
    Me.LabelControl48.TabIndex = 23
    Me.LabelControl48.Text = "Upper Front:"
    Me.cmbFUDartLength.Location = New System.Drawing.Point(121, 12)
    Me.cmbFUDartLength.Name = "cmbFUDartLength"
    Me.cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbFUDartLength.Properties.Appearance.Options.UseFont = True
    Me.cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbFUDartLength.Properties.DropDownRows = 15
    Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbFUDartLength.Size = New System.Drawing.Size(64, 22)
    Me.cmbFUDartLength.TabIndex = 22
    Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl37.Appearance.Options.UseBackColor = True
    Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl37.AppearanceCaption.Options.UseFont = True
    Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
    Me.GroupControl37.Location = New System.Drawing.Point(387, 14)
    Me.GroupControl37.Name = "GroupControl37"
    Me.GroupControl37.Size = New System.Drawing.Size(202, 70)
    Me.GroupControl37.TabIndex = 24
    Me.GroupControl37.Text = "Dart Position"
    Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl36.Controls.Add(Me.cmbShoulderDartPos)
    Me.XtraScrollableControl36.Controls.Add(Me.LabelControl40)
    Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
    Me.XtraScrollableControl36.Size = New System.Drawing.Size(198, 45)
    Me.XtraScrollableControl36.TabIndex = 0
    Me.cmbShoulderDartPos.Location = New System.Drawing.Point(116, 9)
    Me.cmbShoulderDartPos.Name = "cmbShoulderDartPos"
    Me.cmbShoulderDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmbShoulderDartPos.Properties.Appearance.Options.UseFont = True
    Me.cmbShoulderDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
    Me.cmbShoulderDartPos.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbShoulderDartPos.Properties.DropDownRows = 15
    Me.cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Me.cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
    Me.cmbShoulderDartPos.Size = New System.Drawing.Size(64, 22)
    Me.cmbShoulderDartPos.TabIndex = 40
    Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl40.Appearance.Options.UseFont = True
    Me.LabelControl40.Location = New System.Drawing.Point(9, 13)
    Me.LabelControl40.Name = "LabelControl40"
    Me.LabelControl40.Size = New System.Drawing.Size(96, 16)
    Me.LabelControl40.TabIndex = 39
    Me.LabelControl40.Text = "Shoulder Dart:"
    Me.grpUBDarts.Appearance.BackColor = System.Drawing.Color.White
    Me.grpUBDarts.Appearance.Options.UseBackColor = True
    Me.grpUBDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpUBDarts.AppearanceCaption.Options.UseFont = True
    Me.grpUBDarts.Controls.Add(Me.XtraScrollableControl9)
    Me.grpUBDarts.Location = New System.Drawing.Point(13, 153)
    Me.grpUBDarts.Name = "grpUBDarts"
    Me.grpUBDarts.Size = New System.Drawing.Size(177, 124)
    Me.grpUBDarts.TabIndex = 22
    Me.grpUBDarts.Text = "Back Styleline"
    Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl9.Controls.Add(Me.optBDarts2)
    Me.XtraScrollableControl9.Controls.Add(Me.optBDarts1)
    Me.XtraScrollableControl9.Controls.Add(Me.optBDarts0)
    Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 22)
    Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
    Me.XtraScrollableControl9.Size = New System.Drawing.Size(156, 100)
    Me.XtraScrollableControl9.TabIndex = 0
    Me.optBDarts2.Location = New System.Drawing.Point(10, 63)
    Me.optBDarts2.Name = "optBDarts2"
    Me.optBDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBDarts2.Properties.Appearance.Options.UseFont = True
    Me.optBDarts2.Properties.Caption = "Armscye Princess"
    Me.optBDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optBDarts2.Properties.RadioGroupIndex = 1
    Me.optBDarts2.Size = New System.Drawing.Size(143, 20)
    Me.optBDarts2.TabIndex = 2
    Me.optBDarts2.TabStop = False
    Me.optBDarts2.Tag = "2"
    Me.optBDarts1.Location = New System.Drawing.Point(10, 36)
    Me.optBDarts1.Name = "optBDarts1"
    Me.optBDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBDarts1.Properties.Appearance.Options.UseFont = True
    Me.optBDarts1.Properties.Caption = "Shoulder Princess"
    Me.optBDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optBDarts1.Properties.RadioGroupIndex = 1
    Me.optBDarts1.Size = New System.Drawing.Size(143, 20)
    Me.optBDarts1.TabIndex = 1
    Me.optBDarts1.TabStop = False
    Me.optBDarts1.Tag = "1"
    Me.optBDarts0.EditValue = True
    Me.optBDarts0.Location = New System.Drawing.Point(10, 9)
    Me.optBDarts0.Name = "optBDarts0"
    Me.optBDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBDarts0.Properties.Appearance.Options.UseFont = True
    Me.optBDarts0.Properties.Caption = "No Styleline"
    Me.optBDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optBDarts0.Properties.RadioGroupIndex = 1
    Me.optBDarts0.Size = New System.Drawing.Size(143, 20)
    Me.optBDarts0.TabIndex = 0
    Me.optBDarts0.Tag = "0"
    Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl14.Appearance.Options.UseBackColor = True
    Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl14.AppearanceCaption.Options.UseFont = True
    Me.GroupControl14.Controls.Add(Me.XtraScrollableControl50)
    Me.GroupControl14.Location = New System.Drawing.Point(212, 215)
    Me.GroupControl14.Name = "GroupControl14"
    Me.GroupControl14.Size = New System.Drawing.Size(150, 90)
    Me.GroupControl14.TabIndex = 23
    Me.GroupControl14.Text = "Waist Pleats"
    Me.XtraScrollableControl50.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl50.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl50.Controls.Add(Me.chkBWaistPleats)
    Me.XtraScrollableControl50.Controls.Add(Me.chkFWaistPleats)
    Me.XtraScrollableControl50.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl50.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl50.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl50.Name = "XtraScrollableControl50"
    Me.XtraScrollableControl50.Size = New System.Drawing.Size(146, 65)
    Me.XtraScrollableControl50.TabIndex = 0
    Me.chkBWaistPleats.Location = New System.Drawing.Point(15, 31)
    Me.chkBWaistPleats.Name = "chkBWaistPleats"
    Me.chkBWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkBWaistPleats.Properties.Appearance.Options.UseFont = True
    Me.chkBWaistPleats.Properties.Caption = "Back Waist"
    Me.chkBWaistPleats.Size = New System.Drawing.Size(104, 20)
    Me.chkBWaistPleats.TabIndex = 1
    Me.chkFWaistPleats.Location = New System.Drawing.Point(15, 6)
    Me.chkFWaistPleats.Name = "chkFWaistPleats"
    Me.chkFWaistPleats.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkFWaistPleats.Properties.Appearance.Options.UseFont = True
    Me.chkFWaistPleats.Properties.Caption = "Front Waist"
    Me.chkFWaistPleats.Size = New System.Drawing.Size(101, 20)
    Me.chkFWaistPleats.TabIndex = 0
    Me.grpUFDarts.Appearance.BackColor = System.Drawing.Color.White
    Me.grpUFDarts.Appearance.Options.UseBackColor = True
    Me.grpUFDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grpUFDarts.AppearanceCaption.Options.UseFont = True
    Me.grpUFDarts.Controls.Add(Me.optFDarts15)
    Me.grpUFDarts.Controls.Add(Me.XtraScrollableControl8)
    Me.grpUFDarts.Controls.Add(Me.optFDarts14)
    Me.grpUFDarts.Location = New System.Drawing.Point(13, 14)
    Me.grpUFDarts.Name = "grpUFDarts"
    Me.grpUFDarts.Size = New System.Drawing.Size(177, 124)
    Me.grpUFDarts.TabIndex = 21
    Me.grpUFDarts.Text = "Front Styleline"
    Me.optFDarts15.Location = New System.Drawing.Point(7, 325)
    Me.optFDarts15.Name = "optFDarts15"
    Me.optFDarts15.Properties.Caption = "Intersecting"
    Me.optFDarts15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optFDarts15.Properties.RadioGroupIndex = 1
    Me.optFDarts15.Size = New System.Drawing.Size(105, 19)
    Me.optFDarts15.TabIndex = 18
    Me.optFDarts15.TabStop = False
    Me.optFDarts15.Tag = "15"
    Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl8.Controls.Add(Me.optFDarts2)
    Me.XtraScrollableControl8.Controls.Add(Me.optFDarts1)
    Me.XtraScrollableControl8.Controls.Add(Me.optFDarts0)
    Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
    Me.XtraScrollableControl8.Size = New System.Drawing.Size(173, 99)
    Me.XtraScrollableControl8.TabIndex = 0
    Me.optFDarts2.Location = New System.Drawing.Point(10, 63)
    Me.optFDarts2.Name = "optFDarts2"
    Me.optFDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFDarts2.Properties.Appearance.Options.UseFont = True
    Me.optFDarts2.Properties.Caption = "Armscye Princess"
    Me.optFDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optFDarts2.Properties.RadioGroupIndex = 1
    Me.optFDarts2.Size = New System.Drawing.Size(143, 20)
    Me.optFDarts2.TabIndex = 2
    Me.optFDarts2.TabStop = False
    Me.optFDarts2.Tag = "2"
    Me.optFDarts1.Location = New System.Drawing.Point(10, 36)
    Me.optFDarts1.Name = "optFDarts1"
    Me.optFDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFDarts1.Properties.Appearance.Options.UseFont = True
    Me.optFDarts1.Properties.Caption = "Shoulder Princess"
    Me.optFDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optFDarts1.Properties.RadioGroupIndex = 1
    Me.optFDarts1.Size = New System.Drawing.Size(143, 20)
    Me.optFDarts1.TabIndex = 1
    Me.optFDarts1.TabStop = False
    Me.optFDarts1.Tag = "1"
    Me.optFDarts0.EditValue = True
    Me.optFDarts0.Location = New System.Drawing.Point(10, 10)
    Me.optFDarts0.Name = "optFDarts0"
    Me.optFDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFDarts0.Properties.Appearance.Options.UseFont = True
    Me.optFDarts0.Properties.Caption = "No Styleline"
    Me.optFDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optFDarts0.Properties.RadioGroupIndex = 1
    Me.optFDarts0.Size = New System.Drawing.Size(143, 20)
    Me.optFDarts0.TabIndex = 0
    Me.optFDarts0.Tag = "0"
    Me.optFDarts14.Location = New System.Drawing.Point(7, 306)
    Me.optFDarts14.Name = "optFDarts14"
    Me.optFDarts14.Properties.Caption = "Asymmetric"
    Me.optFDarts14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optFDarts14.Properties.RadioGroupIndex = 1
    Me.optFDarts14.Size = New System.Drawing.Size(105, 19)
    Me.optFDarts14.TabIndex = 17
    Me.optFDarts14.TabStop = False
    Me.optFDarts14.Tag = "14"
    Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
    Me.GroupControl17.Appearance.Options.UseBackColor = True
    Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupControl17.AppearanceCaption.Options.UseFont = True
    Me.GroupControl17.Controls.Add(Me.XtraScrollableControl16)
    Me.GroupControl17.Location = New System.Drawing.Point(212, 112)
    Me.GroupControl17.Name = "GroupControl17"
    Me.GroupControl17.Size = New System.Drawing.Size(150, 90)
    Me.GroupControl17.TabIndex = 20
    Me.GroupControl17.Text = "Back Torso Darts"
    Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts1)
    Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts0)
    Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
    Me.XtraScrollableControl16.Size = New System.Drawing.Size(146, 65)
    Me.XtraScrollableControl16.TabIndex = 0
    Me.optBTorsoDarts1.Location = New System.Drawing.Point(15, 31)
    Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
    Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
    Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
    Me.optBTorsoDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
    Me.optBTorsoDarts1.Size = New System.Drawing.Size(78, 20)
    Me.optBTorsoDarts1.TabIndex = 1
    Me.optBTorsoDarts1.TabStop = False
  End Sub
End Class
