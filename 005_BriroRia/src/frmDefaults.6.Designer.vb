Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Animation

Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.cmbSkirtMidi.Size = New System.Drawing.Size(62, 22)
        Me.cmbSkirtMidi.TabIndex = 31
        Me.cmbSkirtKnee.Location = New System.Drawing.Point(141, 66)
        Me.cmbSkirtKnee.Name = "cmbSkirtKnee"
        Me.cmbSkirtKnee.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtKnee.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtKnee.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtKnee.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtKnee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtKnee.Properties.DropDownRows = 15
        Me.cmbSkirtKnee.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtKnee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtKnee.Size = New System.Drawing.Size(62, 22)
        Me.cmbSkirtKnee.TabIndex = 30
        Me.cmbSkirtMini.Location = New System.Drawing.Point(141, 40)
        Me.cmbSkirtMini.Name = "cmbSkirtMini"
        Me.cmbSkirtMini.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMini.Properties.Appearance.Options.UseFont = True
        Me.cmbSkirtMini.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSkirtMini.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkirtMini.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtMini.Properties.DropDownRows = 15
        Me.cmbSkirtMini.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSkirtMini.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtMini.Size = New System.Drawing.Size(62, 22)
        Me.cmbSkirtMini.TabIndex = 22
        Me.tabOverlay.Controls.Add(Me.LabelControl36)
        Me.tabOverlay.Controls.Add(Me.LabelControl35)
        Me.tabOverlay.Controls.Add(Me.GroupControl4)
        Me.tabOverlay.Controls.Add(Me.GroupControl3)
        Me.tabOverlay.Controls.Add(Me.GroupControl1)
        Me.tabOverlay.ImageOptions.Image = CType(resources.GetObject("tabOverlay.ImageOptions.Image"),System.Drawing.Image)
        Me.tabOverlay.Name = "tabOverlay"
        Me.tabOverlay.Size = New System.Drawing.Size(807, 542)
        Me.tabOverlay.Text = "Overlay"
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl36.Location = New System.Drawing.Point(24, 47)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(417, 16)
        Me.LabelControl36.TabIndex = 64
        Me.LabelControl36.Text = "They are only used to draft and display the red sloper overlay."
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl35.Location = New System.Drawing.Point(24, 25)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(413, 16)
        Me.LabelControl35.TabIndex = 63
        Me.LabelControl35.Text = "These overlay settings are not used to draft the fit garments."
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl4.Location = New System.Drawing.Point(24, 78)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(245, 80)
        Me.GroupControl4.TabIndex = 58
        Me.GroupControl4.Text = "Sheath Overlay Settings"
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.Label6)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShellLength)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(241, 55)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 14)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Cb/Hem Length:"
        Me.cmbShellLength.Location = New System.Drawing.Point(159, 18)
        Me.cmbShellLength.Name = "cmbShellLength"
        Me.cmbShellLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellLength.Properties.DropDownRows = 15
        Me.cmbShellLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellLength.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellLength.TabIndex = 52
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl3.Location = New System.Drawing.Point(296, 78)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(213, 194)
        Me.GroupControl3.TabIndex = 57
        Me.GroupControl3.Text = "Pant Overlay Settings"
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellKneeWidth)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellPantHemCir)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl2.Controls.Add(Me.Label5)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellKneeDepth)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShellPantLength)
        Me.XtraScrollableControl2.Controls.Add(Me.Label4)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(209, 169)
        Me.XtraScrollableControl2.TabIndex = 0
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(15, 85)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl7.TabIndex = 38
        Me.cmbShellKneeWidth.Location = New System.Drawing.Point(134, 17)
        Me.cmbShellKneeWidth.Name = "cmbShellKneeWidth"
        Me.cmbShellKneeWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbShellKneeWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellKneeWidth.Properties.DropDownRows = 15
        Me.cmbShellKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellKneeWidth.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellKneeWidth.TabIndex = 52
        Me.cmbShellPantHemCir.Location = New System.Drawing.Point(134, 134)
        Me.cmbShellPantHemCir.Name = "cmbShellPantHemCir"
        Me.cmbShellPantHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbShellPantHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellPantHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellPantHemCir.Properties.DropDownRows = 15
        Me.cmbShellPantHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellPantHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellPantHemCir.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellPantHemCir.TabIndex = 44
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Location = New System.Drawing.Point(13, 52)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl96.TabIndex = 51
        Me.LabelControl96.Text = "Knee Depth:"
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 14)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Inseam Length:"
        Me.LabelControl98.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelControl98.Appearance.Options.UseFont = True
        Me.LabelControl98.Location = New System.Drawing.Point(13, 20)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(78, 14)
        Me.LabelControl98.TabIndex = 50
        Me.LabelControl98.Text = "Knee Width:"
        Me.cmbShellKneeDepth.Location = New System.Drawing.Point(134, 51)
        Me.cmbShellKneeDepth.Name = "cmbShellKneeDepth"
        Me.cmbShellKneeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbShellKneeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellKneeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellKneeDepth.Properties.DropDownRows = 15
        Me.cmbShellKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellKneeDepth.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellKneeDepth.TabIndex = 53
        Me.cmbShellPantLength.Location = New System.Drawing.Point(134, 103)
        Me.cmbShellPantLength.Name = "cmbShellPantLength"
        Me.cmbShellPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellPantLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellPantLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellPantLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellPantLength.Properties.DropDownRows = 15
        Me.cmbShellPantLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellPantLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellPantLength.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellPantLength.TabIndex = 43
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 14)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Hem Circum:"
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(24, 164)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(245, 108)
        Me.GroupControl1.TabIndex = 56
        Me.GroupControl1.Text = "Sleeve Overlay Settings"
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.Label2)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbShellSleeveHemCir)
        Me.XtraScrollableControl1.Controls.Add(Me.Label3)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbShellSleeveLength)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(241, 83)
        Me.XtraScrollableControl1.TabIndex = 0
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 14)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Underarm Length:"
        Me.cmbShellSleeveHemCir.Location = New System.Drawing.Point(160, 46)
        Me.cmbShellSleeveHemCir.Name = "cmbShellSleeveHemCir"
        Me.cmbShellSleeveHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbShellSleeveHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellSleeveHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellSleeveHemCir.Properties.DropDownRows = 15
        Me.cmbShellSleeveHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellSleeveHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellSleeveHemCir.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellSleeveHemCir.TabIndex = 53
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 14)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Hem Circumference:"
        Me.cmbShellSleeveLength.Location = New System.Drawing.Point(159, 17)
        Me.cmbShellSleeveLength.Name = "cmbShellSleeveLength"
        Me.cmbShellSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellSleeveLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellSleeveLength.Properties.DropDownRows = 15
        Me.cmbShellSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellSleeveLength.Size = New System.Drawing.Size(62, 22)
        Me.cmbShellSleeveLength.TabIndex = 52
        Me.tabNotes.Controls.Add(Me.GroupControl8)
        Me.tabNotes.ImageOptions.Image = CType(resources.GetObject("tabNotes.ImageOptions.Image"),System.Drawing.Image)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(807, 542)
        Me.tabNotes.Text = "Notes"
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.rtfNotes)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(807, 542)
        Me.GroupControl8.TabIndex = 84
        Me.rtfNotes.BackColor = System.Drawing.Color.White
        Me.rtfNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfNotes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.rtfNotes.Location = New System.Drawing.Point(2, 22)
        Me.rtfNotes.Name = "rtfNotes"
        Me.rtfNotes.Size = New System.Drawing.Size(803, 518)
        Me.rtfNotes.TabIndex = 112
        Me.rtfNotes.Text = ""
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl5.Location = New System.Drawing.Point(11, 15)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(240, 85)
        Me.GroupControl5.TabIndex = 24
        Me.GroupControl5.Text = "Chart Options"
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optSetDefaults1)
        Me.XtraScrollableControl4.Controls.Add(Me.optSetDefaults2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(236, 60)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.optSetDefaults1.EditValue = True
        Me.optSetDefaults1.Location = New System.Drawing.Point(16, 4)
        Me.optSetDefaults1.Name = "optSetDefaults1"
        Me.optSetDefaults1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optSetDefaults1.Properties.Appearance.Options.UseFont = True
        Me.optSetDefaults1.Properties.Caption = "Save for this chart only"
        Me.optSetDefaults1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSetDefaults1.Properties.RadioGroupIndex = 1
        Me.optSetDefaults1.Size = New System.Drawing.Size(197, 20)
        Me.optSetDefaults1.TabIndex = 20
        Me.optSetDefaults1.Tag = "1"
        Me.optSetDefaults2.Location = New System.Drawing.Point(16, 28)
        Me.optSetDefaults2.Name = "optSetDefaults2"
        Me.optSetDefaults2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optSetDefaults2.Properties.Appearance.Options.UseFont = True
        Me.optSetDefaults2.Properties.Caption = "Save for all future charts"
        Me.optSetDefaults2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSetDefaults2.Properties.RadioGroupIndex = 1
        Me.optSetDefaults2.Size = New System.Drawing.Size(195, 20)
        Me.optSetDefaults2.TabIndex = 21
        Me.optSetDefaults2.TabStop = False
        Me.optSetDefaults2.Tag = "2"
        Me.lblChart.Appearance.BackColor = System.Drawing.Color.White
        Me.lblChart.Appearance.Options.UseBackColor = True
        Me.lblChart.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblChart.AppearanceCaption.Options.UseFont = True
        Me.lblChart.Controls.Add(Me.scrollGarments)
        Me.lblChart.Location = New System.Drawing.Point(287, 15)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(509, 85)
        Me.lblChart.TabIndex = 16
        Me.lblChart.Text = "Save defaults for:"
        Me.scrollGarments.Appearance.BackColor = System.Drawing.Color.White
        Me.scrollGarments.Appearance.Options.UseBackColor = True
        Me.scrollGarments.Controls.Add(Me.chkGarment14)
        Me.scrollGarments.Controls.Add(Me.chkGarment9)
        Me.scrollGarments.Controls.Add(Me.chkGarment1)
        Me.scrollGarments.Controls.Add(Me.chkGarment8)
        Me.scrollGarments.Controls.Add(Me.chkGarment7)
        Me.scrollGarments.Controls.Add(Me.chkGarment6)
        Me.scrollGarments.Controls.Add(Me.chkGarment4)
        Me.scrollGarments.Controls.Add(Me.chkGarment5)
        Me.scrollGarments.Controls.Add(Me.chkGarment2)
        Me.scrollGarments.Controls.Add(Me.chkGarment3)
        Me.scrollGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollGarments.Location = New System.Drawing.Point(2, 23)
        Me.scrollGarments.LookAndFeel.UseDefaultLookAndFeel = False
        Me.scrollGarments.Name = "scrollGarments"
        Me.scrollGarments.Size = New System.Drawing.Size(505, 60)
        Me.scrollGarments.TabIndex = 1
        Me.chkGarment14.Location = New System.Drawing.Point(389, 31)
        Me.chkGarment14.Name = "chkGarment14"
        Me.chkGarment14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment14.Properties.Appearance.Options.UseFont = True
        Me.chkGarment14.Properties.Caption = "Toddlers"
        Me.chkGarment14.Size = New System.Drawing.Size(83, 20)
        Me.chkGarment14.TabIndex = 59
        Me.chkGarment14.TabStop = False
        Me.chkGarment14.Tag = "14"
        Me.chkGarment9.Location = New System.Drawing.Point(389, 6)
        Me.chkGarment9.Name = "chkGarment9"
        Me.chkGarment9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment9.Properties.Appearance.Options.UseFont = True
        Me.chkGarment9.Properties.Caption = "Infants"
        Me.chkGarment9.Size = New System.Drawing.Size(75, 20)
        Me.chkGarment9.TabIndex = 59
        Me.chkGarment9.TabStop = False
        Me.chkGarment9.Tag = "9"
        Me.chkGarment1.Location = New System.Drawing.Point(26, 6)
        Me.chkGarment1.Name = "chkGarment1"
        Me.chkGarment1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment1.Properties.Appearance.Options.UseFont = True
        Me.chkGarment1.Properties.Caption = "Fitting"
        Me.chkGarment1.Size = New System.Drawing.Size(70, 20)
        Me.chkGarment1.TabIndex = 58
        Me.chkGarment1.TabStop = False
        Me.chkGarment1.Tag = "1"
        Me.chkGarment8.Location = New System.Drawing.Point(287, 31)
        Me.chkGarment8.Name = "chkGarment8"
        Me.chkGarment8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment8.Properties.Appearance.Options.UseFont = True
        Me.chkGarment8.Properties.Caption = "Swimwear"
        Me.chkGarment8.Size = New System.Drawing.Size(95, 20)
        Me.chkGarment8.TabIndex = 25
        Me.chkGarment8.TabStop = False
        Me.chkGarment8.Tag = "8"
        Me.chkGarment7.Location = New System.Drawing.Point(287, 6)
        Me.chkGarment7.Name = "chkGarment7"
        Me.chkGarment7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment7.Properties.Appearance.Options.UseFont = True
        Me.chkGarment7.Properties.Caption = "Skirts"
        Me.chkGarment7.Size = New System.Drawing.Size(73, 20)
        Me.chkGarment7.TabIndex = 24
        Me.chkGarment7.TabStop = False
        Me.chkGarment7.Tag = "7"
        Me.chkGarment6.Location = New System.Drawing.Point(192, 31)
        Me.chkGarment6.Name = "chkGarment6"
        Me.chkGarment6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment6.Properties.Appearance.Options.UseFont = True
        Me.chkGarment6.Properties.Caption = "Pants"
        Me.chkGarment6.Size = New System.Drawing.Size(73, 20)
        Me.chkGarment6.TabIndex = 28
        Me.chkGarment6.TabStop = False
        Me.chkGarment6.Tag = "6"
        Me.chkGarment4.Location = New System.Drawing.Point(110, 31)
        Me.chkGarment4.Name = "chkGarment4"
        Me.chkGarment4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment4.Properties.Appearance.Options.UseFont = True
        Me.chkGarment4.Properties.Caption = "Jackets"
        Me.chkGarment4.Size = New System.Drawing.Size(73, 20)
        Me.chkGarment4.TabIndex = 26
        Me.chkGarment4.TabStop = False
        Me.chkGarment4.Tag = "4"
        Me.chkGarment5.Location = New System.Drawing.Point(192, 6)
        Me.chkGarment5.Name = "chkGarment5"
        Me.chkGarment5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment5.Properties.Appearance.Options.UseFont = True
        Me.chkGarment5.Properties.Caption = "Jumpsuits"
        Me.chkGarment5.Size = New System.Drawing.Size(96, 20)
        Me.chkGarment5.TabIndex = 27
        Me.chkGarment5.TabStop = False
        Me.chkGarment5.Tag = "5"
        Me.chkGarment2.Location = New System.Drawing.Point(26, 31)
        Me.chkGarment2.Name = "chkGarment2"
        Me.chkGarment2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment2.Properties.Appearance.Options.UseFont = True
        Me.chkGarment2.Properties.Caption = "Blouses"
        Me.chkGarment2.Size = New System.Drawing.Size(96, 20)
        Me.chkGarment2.TabIndex = 22
        Me.chkGarment2.TabStop = False
        Me.chkGarment2.Tag = "2"
        Me.chkGarment3.Location = New System.Drawing.Point(110, 6)
        Me.chkGarment3.Name = "chkGarment3"
        Me.chkGarment3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment3.Properties.Appearance.Options.UseFont = True
        Me.chkGarment3.Properties.Caption = "Dresses"
        Me.chkGarment3.Size = New System.Drawing.Size(87, 20)
        Me.chkGarment3.TabIndex = 23
        Me.chkGarment3.TabStop = False
        Me.chkGarment3.Tag = "3"
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.Appearance.Options.UseFont = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.webDefault)
        Me.GroupControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl18.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(558, 652)
        Me.GroupControl18.TabIndex = 17
        Me.webDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDefault.IsWebBrowserContextMenuEnabled = False
        Me.webDefault.Location = New System.Drawing.Point(2, 22)
        Me.webDefault.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webDefault.Name = "webDefault"
        Me.webDefault.Size = New System.Drawing.Size(554, 628)
        Me.webDefault.TabIndex = 0
        Me.tabSummary.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tabSummary.Appearance.Options.UseFont = True
        Me.tabSummary.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tabSummary.AppearancePage.Header.Options.UseFont = True
        Me.tabSummary.Location = New System.Drawing.Point(839, 15)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.SelectedTabPage = Me.tabDesc
        Me.tabSummary.Size = New System.Drawing.Size(560, 696)
        Me.tabSummary.TabIndex = 20
        Me.tabSummary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDesc, Me.tabPreferences})
        Me.tabSummary.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabSummary.Transition.TransitionType = SlideFadeTransition1
        Me.tabDesc.Controls.Add(Me.webPrint)
        Me.tabDesc.Controls.Add(Me.GroupControl18)
        Me.tabDesc.ImageOptions.Image = CType(resources.GetObject("tabDesc.ImageOptions.Image"),System.Drawing.Image)
        Me.tabDesc.Name = "tabDesc"
        Me.tabDesc.Size = New System.Drawing.Size(558, 652)
        Me.tabDesc.Text = "Setting Description"
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(83, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        Me.tabPreferences.Controls.Add(Me.rtfDefaults)
        Me.tabPreferences.ImageOptions.Image = CType(resources.GetObject("tabPreferences.ImageOptions.Image"),System.Drawing.Image)
        Me.tabPreferences.Name = "tabPreferences"
        Me.tabPreferences.Size = New System.Drawing.Size(558, 652)
        Me.tabPreferences.Text = "Defaults Summary"
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Location = New System.Drawing.Point(0, 0)
        Me.rtfDefaults.MenuManager = Me.barTools
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Size = New System.Drawing.Size(558, 652)
        Me.rtfDefaults.TabIndex = 374
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        Me.XtraScrollableControl15.Controls.Add(Me.tabSummary)
        Me.XtraScrollableControl15.Controls.Add(Me.lblChart)
        Me.XtraScrollableControl15.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl15.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(1401, 722)
        Me.XtraScrollableControl15.TabIndex = 187
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1401, 771)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl15)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmDefaults.IconOptions.Icon"),System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmDefaults"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Default Settings"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabAll.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        CType(Me.cmbNeckSplit.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbShoulderLength.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbShoulderPoint.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl23,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl23.ResumeLayout(False)
        Me.XtraScrollableControl23.ResumeLayout(False)
        Me.XtraScrollableControl23.PerformLayout
        CType(Me.cmbCollar.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl22,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl22.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        Me.XtraScrollableControl22.PerformLayout
        CType(Me.cmbSleeveCapHeight.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSleeveCuffWidth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSleeveElbowDepth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSleeveElbowCir.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSleeveCuffLength.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSleeveHemWidth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl20,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl20.ResumeLayout(False)
        Me.XtraScrollableControl20.ResumeLayout(False)
        Me.XtraScrollableControl20.PerformLayout
        CType(Me.cmbPktBag.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbPktDepth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbPktOpen.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl42,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl42.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout
        CType(Me.cmbNeckPoint.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbNeckWidth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbBNeckDepth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbFNeckDepth.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbTummyAdj.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl17,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl17.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        Me.XtraScrollableControl18.PerformLayout
        CType(Me.cmbHem.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbFacings.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSeams.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl44,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl44.ResumeLayout(False)
        Me.XtraScrollableControl43.ResumeLayout(False)
        Me.XtraScrollableControl43.PerformLayout
        CType(Me.cmbCrotchEase.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbHipEase.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.chkZeroEase.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbWaistEase.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbChestEase.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl14,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl14.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout
        CType(Me.seBArmLeftRight.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.seFArmLeftRight.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.seBArmUpDown.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.seFArmUpDown.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.barTools,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RepositoryItemCalcEdit1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GroupControl46,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl46.ResumeLayout(False)
        Me.XtraScrollableControl45.ResumeLayout(False)
        Me.XtraScrollableControl45.PerformLayout
        CType(Me.cmbShoulderHeight.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbSideArmPoint.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbArmhole.Properties,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabDarts.ResumeLayout(False)
        CType(Me.GroupControl37,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout

End Sub

End Class
