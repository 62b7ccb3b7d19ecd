Partial Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
        Me.cmbPktHeight8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight8.Properties.DropDownRows = 15
        Me.cmbPktHeight8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight8.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight8.TabIndex = 57
        Me.cmbPktHeight8.Tag = "8"
        '
        'cmbPktHeight3
        '
        Me.cmbPktHeight3.Enabled = False
        Me.cmbPktHeight3.Location = New System.Drawing.Point(192, 183)
        Me.cmbPktHeight3.Name = "cmbPktHeight3"
        Me.cmbPktHeight3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight3.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight3.Properties.DropDownRows = 15
        Me.cmbPktHeight3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight3.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight3.TabIndex = 37
        Me.cmbPktHeight3.Tag = "3"
        '
        'cmbPktWidth8
        '
        Me.cmbPktWidth8.Enabled = False
        Me.cmbPktWidth8.Location = New System.Drawing.Point(268, 533)
        Me.cmbPktWidth8.Name = "cmbPktWidth8"
        Me.cmbPktWidth8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth8.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth8.Properties.DropDownRows = 15
        Me.cmbPktWidth8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth8.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth8.TabIndex = 58
        Me.cmbPktWidth8.Tag = "8"
        '
        'LabelControl118
        '
        Me.LabelControl118.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl118.Appearance.Options.UseFont = True
        Me.LabelControl118.Location = New System.Drawing.Point(18, 158)
        Me.LabelControl118.Name = "LabelControl118"
        Me.LabelControl118.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl118.TabIndex = 39
        Me.LabelControl118.Text = "Pocket 3:"
        '
        'cmbPocket7
        '
        Me.cmbPocket7.Location = New System.Drawing.Point(18, 463)
        Me.cmbPocket7.Name = "cmbPocket7"
        Me.cmbPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket7.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket7.Properties.DropDownRows = 25
        Me.cmbPocket7.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket7.TabIndex = 52
        Me.cmbPocket7.Tag = "7"
        '
        'cmbPocket3
        '
        Me.cmbPocket3.Location = New System.Drawing.Point(18, 183)
        Me.cmbPocket3.Name = "cmbPocket3"
        Me.cmbPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket3.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket3.Properties.DropDownRows = 25
        Me.cmbPocket3.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket3.TabIndex = 36
        Me.cmbPocket3.Tag = "3"
        '
        'LabelControl119
        '
        Me.LabelControl119.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl119.Appearance.Options.UseFont = True
        Me.LabelControl119.Location = New System.Drawing.Point(18, 438)
        Me.LabelControl119.Name = "LabelControl119"
        Me.LabelControl119.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl119.TabIndex = 55
        Me.LabelControl119.Text = "Flap 3:"
        '
        'cmbPktWidth4
        '
        Me.cmbPktWidth4.Enabled = False
        Me.cmbPktWidth4.Location = New System.Drawing.Point(268, 253)
        Me.cmbPktWidth4.Name = "cmbPktWidth4"
        Me.cmbPktWidth4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth4.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth4.Properties.DropDownRows = 15
        Me.cmbPktWidth4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth4.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth4.TabIndex = 42
        Me.cmbPktWidth4.Tag = "4"
        '
        'cmbPktHeight7
        '
        Me.cmbPktHeight7.Enabled = False
        Me.cmbPktHeight7.Location = New System.Drawing.Point(192, 463)
        Me.cmbPktHeight7.Name = "cmbPktHeight7"
        Me.cmbPktHeight7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight7.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight7.Properties.DropDownRows = 15
        Me.cmbPktHeight7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight7.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight7.TabIndex = 53
        Me.cmbPktHeight7.Tag = "7"
        '
        'cmbPktHeight4
        '
        Me.cmbPktHeight4.Enabled = False
        Me.cmbPktHeight4.Location = New System.Drawing.Point(192, 253)
        Me.cmbPktHeight4.Name = "cmbPktHeight4"
        Me.cmbPktHeight4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight4.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight4.Properties.DropDownRows = 15
        Me.cmbPktHeight4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight4.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight4.TabIndex = 41
        Me.cmbPktHeight4.Tag = "4"
        '
        'cmbPktWidth7
        '
        Me.cmbPktWidth7.Enabled = False
        Me.cmbPktWidth7.Location = New System.Drawing.Point(268, 463)
        Me.cmbPktWidth7.Name = "cmbPktWidth7"
        Me.cmbPktWidth7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth7.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth7.Properties.DropDownRows = 15
        Me.cmbPktWidth7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth7.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth7.TabIndex = 54
        Me.cmbPktWidth7.Tag = "7"
        '
        'LabelControl120
        '
        Me.LabelControl120.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl120.Appearance.Options.UseFont = True
        Me.LabelControl120.Location = New System.Drawing.Point(18, 228)
        Me.LabelControl120.Name = "LabelControl120"
        Me.LabelControl120.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl120.TabIndex = 43
        Me.LabelControl120.Text = "Pocket 4:"
        '
        'cmbPocket6
        '
        Me.cmbPocket6.Location = New System.Drawing.Point(18, 393)
        Me.cmbPocket6.Name = "cmbPocket6"
        Me.cmbPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket6.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket6.Properties.DropDownRows = 25
        Me.cmbPocket6.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket6.TabIndex = 48
        Me.cmbPocket6.Tag = "6"
        '
        'cmbPocket4
        '
        Me.cmbPocket4.Location = New System.Drawing.Point(18, 253)
        Me.cmbPocket4.Name = "cmbPocket4"
        Me.cmbPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket4.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket4.Properties.DropDownRows = 25
        Me.cmbPocket4.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket4.TabIndex = 40
        Me.cmbPocket4.Tag = "4"
        '
        'LabelControl121
        '
        Me.LabelControl121.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl121.Appearance.Options.UseFont = True
        Me.LabelControl121.Location = New System.Drawing.Point(18, 368)
        Me.LabelControl121.Name = "LabelControl121"
        Me.LabelControl121.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl121.TabIndex = 51
        Me.LabelControl121.Text = "Flap 2:"
        '
        'cmbPktWidth5
        '
        Me.cmbPktWidth5.Enabled = False
        Me.cmbPktWidth5.Location = New System.Drawing.Point(268, 323)
        Me.cmbPktWidth5.Name = "cmbPktWidth5"
        Me.cmbPktWidth5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth5.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth5.Properties.DropDownRows = 15
        Me.cmbPktWidth5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth5.TabIndex = 46
        Me.cmbPktWidth5.Tag = "5"
        '
        'cmbPktHeight6
        '
        Me.cmbPktHeight6.Enabled = False
        Me.cmbPktHeight6.Location = New System.Drawing.Point(192, 393)
        Me.cmbPktHeight6.Name = "cmbPktHeight6"
        Me.cmbPktHeight6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight6.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight6.Properties.DropDownRows = 15
        Me.cmbPktHeight6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight6.TabIndex = 49
        Me.cmbPktHeight6.Tag = "6"
        '
        'cmbPktHeight5
        '
        Me.cmbPktHeight5.Enabled = False
        Me.cmbPktHeight5.Location = New System.Drawing.Point(192, 323)
        Me.cmbPktHeight5.Name = "cmbPktHeight5"
        Me.cmbPktHeight5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight5.Properties.DropDownRows = 15
        Me.cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight5.TabIndex = 45
        Me.cmbPktHeight5.Tag = "5"
        '
        'cmbPktWidth6
        '
        Me.cmbPktWidth6.Enabled = False
        Me.cmbPktWidth6.Location = New System.Drawing.Point(268, 393)
        Me.cmbPktWidth6.Name = "cmbPktWidth6"
        Me.cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth6.Properties.DropDownRows = 15
        Me.cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth6.TabIndex = 50
        Me.cmbPktWidth6.Tag = "6"
        '
        'LabelControl122
        '
        Me.LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl122.Appearance.Options.UseFont = True
        Me.LabelControl122.Location = New System.Drawing.Point(18, 298)
        Me.LabelControl122.Name = "LabelControl122"
        Me.LabelControl122.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl122.TabIndex = 47
        Me.LabelControl122.Text = "Flap 1:"
        '
        'cmbPocket5
        '
        Me.cmbPocket5.Location = New System.Drawing.Point(18, 323)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket5.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket5.Properties.DropDownRows = 25
        Me.cmbPocket5.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket5.TabIndex = 44
        Me.cmbPocket5.Tag = "5"
        '
        'optLPocket5
        '
        Me.optLPocket5.Location = New System.Drawing.Point(685, 196)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket5.Properties.Appearance.Options.UseFont = True
        Me.optLPocket5.Properties.Caption = "Trouser"
        Me.optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket5.Properties.RadioGroupIndex = 1
        Me.optLPocket5.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket5.TabIndex = 43
        Me.optLPocket5.TabStop = False
        Me.optLPocket5.Tag = "5"
        Me.optLPocket5.Visible = False
        '
        'GroupControl33
        '
        Me.GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl33.Appearance.Options.UseBackColor = True
        Me.GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl33.AppearanceCaption.Options.UseFont = True
        Me.GroupControl33.Controls.Add(Me.optLPocket8)
        Me.GroupControl33.Controls.Add(Me.optLPocket0)
        Me.GroupControl33.Controls.Add(Me.LabelControl25)
        Me.GroupControl33.Controls.Add(Me.optLPocket3)
        Me.GroupControl33.Controls.Add(Me.LabelControl31)
        Me.GroupControl33.Controls.Add(Me.LabelControl32)
        Me.GroupControl33.Controls.Add(Me.optLPocket2)
        Me.GroupControl33.Controls.Add(Me.cmbPktBag)
        Me.GroupControl33.Controls.Add(Me.LabelControl28)
        Me.GroupControl33.Controls.Add(Me.optLPocket1)
        Me.GroupControl33.Controls.Add(Me.LabelControl29)
        Me.GroupControl33.Controls.Add(Me.cmbPktDepth)
        Me.GroupControl33.Controls.Add(Me.cmbPktOpen)
        Me.GroupControl33.Controls.Add(Me.cmbLPocketHeight)
        Me.GroupControl33.Controls.Add(Me.LabelControl30)
        Me.GroupControl33.Location = New System.Drawing.Point(400, 6)
        Me.GroupControl33.Name = "GroupControl33"
        Me.GroupControl33.Size = New System.Drawing.Size(185, 365)
        Me.GroupControl33.TabIndex = 16
        Me.GroupControl33.Text = "Integrated Pocket"
        '
        'optLPocket8
        '
        Me.optLPocket8.Location = New System.Drawing.Point(17, 118)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        '
        'optLPocket0
        '
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(17, 34)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 35
        Me.optLPocket0.Tag = "0"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(11, 207)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        '
        'optLPocket3
        '
        Me.optLPocket3.Location = New System.Drawing.Point(17, 146)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket3.Properties.Appearance.Options.UseFont = True
        Me.optLPocket3.Properties.Caption = "Inseam"
        Me.optLPocket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket3.Properties.RadioGroupIndex = 1
        Me.optLPocket3.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket3.TabIndex = 41
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(14, 244)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(12, 325)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'optLPocket2
        '
        Me.optLPocket2.Location = New System.Drawing.Point(17, 90)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(103, 322)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        Me.cmbPktBag.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktBag.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(14, 186)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(140, 2)
        Me.LabelControl28.TabIndex = 22
        '
        'optLPocket1
        '
        Me.optLPocket1.Location = New System.Drawing.Point(17, 62)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 36
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(12, 265)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(103, 292)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPktDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(103, 262)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        Me.cmbPktOpen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktOpen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(63, 20)
        Me.cmbPktOpen.TabIndex = 28
        '
        'cmbLPocketHeight
        '
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(102, 204)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbLPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(63, 20)
        Me.cmbLPocketHeight.TabIndex = 23
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(12, 295)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        '
        'optLPocket4
        '
        Me.optLPocket4.Location = New System.Drawing.Point(685, 168)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket4.Visible = False
        '
        'optLPocket10
        '
        Me.optLPocket10.Location = New System.Drawing.Point(685, 140)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 38
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        Me.optLPocket10.Visible = False
        '
        'optLPocket6
        '
        Me.optLPocket6.Location = New System.Drawing.Point(685, 280)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket6.Visible = False
        '
        'optLPocket7
        '
        Me.optLPocket7.Location = New System.Drawing.Point(685, 224)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 40
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        Me.optLPocket7.Visible = False
        '
        'tabDetails
        '
        Me.tabDetails.AutoScroll = True
        Me.tabDetails.Controls.Add(Me.GroupControl40)
        Me.tabDetails.Controls.Add(Me.GroupControl41)
        Me.tabDetails.Controls.Add(Me.grpPleats)
        Me.tabDetails.Controls.Add(Me.GroupControl39)
        Me.tabDetails.Controls.Add(Me.GroupControl38)
        Me.tabDetails.Controls.Add(Me.GroupControl23)
        Me.tabDetails.Controls.Add(Me.GroupControl5)
        Me.tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(880, 705)
        Me.tabDetails.Text = "Details"
        '
        'GroupControl40
        '
        Me.GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl40.Appearance.Options.UseBackColor = True
        Me.GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl40.AppearanceCaption.Options.UseFont = True
        Me.GroupControl40.Controls.Add(Me.XtraScrollableControl39)
        Me.GroupControl40.Location = New System.Drawing.Point(188, 506)
        Me.GroupControl40.Name = "GroupControl40"
        Me.GroupControl40.Size = New System.Drawing.Size(143, 126)
        Me.GroupControl40.TabIndex = 110
        Me.GroupControl40.Text = "Godet Style"
        '
        'XtraScrollableControl39
        '
        Me.XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl39.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle3)
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle2)
        Me.XtraScrollableControl39.Controls.Add(Me.optGodetStyle1)
        Me.XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl39.Name = "XtraScrollableControl39"
        Me.XtraScrollableControl39.Size = New System.Drawing.Size(139, 101)
        Me.XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        Me.optGodetStyle3.Enabled = False
        Me.optGodetStyle3.Location = New System.Drawing.Point(10, 67)
        Me.optGodetStyle3.Name = "optGodetStyle3"
        Me.optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle3.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle3.Properties.Caption = "Circle"
        Me.optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optGodetStyle3.Properties.RadioGroupIndex = 1
        Me.optGodetStyle3.Size = New System.Drawing.Size(110, 20)
        Me.optGodetStyle3.TabIndex = 2
        Me.optGodetStyle3.TabStop = False
        Me.optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        Me.optGodetStyle2.Enabled = False
        Me.optGodetStyle2.Location = New System.Drawing.Point(10, 37)
        Me.optGodetStyle2.Name = "optGodetStyle2"
        Me.optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle2.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle2.Properties.Caption = "Semi-Circle"
        Me.optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optGodetStyle2.Properties.RadioGroupIndex = 1
        Me.optGodetStyle2.Size = New System.Drawing.Size(110, 20)
        Me.optGodetStyle2.TabIndex = 1
        Me.optGodetStyle2.TabStop = False
        Me.optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        Me.optGodetStyle1.EditValue = True
        Me.optGodetStyle1.Enabled = False
        Me.optGodetStyle1.Location = New System.Drawing.Point(10, 6)
        Me.optGodetStyle1.Name = "optGodetStyle1"
        Me.optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGodetStyle1.Properties.Appearance.Options.UseFont = True
        Me.optGodetStyle1.Properties.Caption = "Triangle"
        Me.optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.optGodetStyle1.Properties.RadioGroupIndex = 1
        Me.optGodetStyle1.Size = New System.Drawing.Size(110, 20)
        Me.optGodetStyle1.TabIndex = 0
        Me.optGodetStyle1.Tag = "1"
        '
        'GroupControl41
        '
        Me.GroupControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl41.Appearance.Options.UseBackColor = True
        Me.GroupControl41.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl41.AppearanceCaption.Options.UseFont = True
        Me.GroupControl41.Controls.Add(Me.XtraScrollableControl40)
        Me.GroupControl41.Location = New System.Drawing.Point(15, 6)
        Me.GroupControl41.Name = "GroupControl41"
        Me.GroupControl41.Size = New System.Drawing.Size(143, 249)
        Me.GroupControl41.TabIndex = 111
        Me.GroupControl41.Text = "Hem Shape"
    End Sub
End Class
