Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        CType(Me.cmbPktWidth7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktWidth7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth7.Properties.DropDownRows = 15
        Me.cmbPktWidth7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth7.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktWidth7.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth7.TabIndex = 54
        Me.cmbPktWidth7.Tag = "7"
        Me.LabelControl120.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl120.Appearance.Options.UseFont = True
        Me.LabelControl120.Location = New System.Drawing.Point(18, 217)
        Me.LabelControl120.Name = "LabelControl120"
        Me.LabelControl120.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl120.TabIndex = 43
        Me.LabelControl120.Text = "Pocket 4:"
        Me.cmbPocket6.Location = New System.Drawing.Point(18, 362)
        Me.cmbPocket6.Name = "cmbPocket6"
        Me.cmbPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPocket6.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPocket6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket6.Properties.DropDownRows = 25
        Me.cmbPocket6.Size = New System.Drawing.Size(126, 22)
        Me.cmbPocket6.TabIndex = 48
        Me.cmbPocket6.Tag = "6"
        Me.cmbPocket4.Location = New System.Drawing.Point(18, 236)
        Me.cmbPocket4.Name = "cmbPocket4"
        Me.cmbPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPocket4.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPocket4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket4.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket4.Properties.DropDownRows = 25
        Me.cmbPocket4.Size = New System.Drawing.Size(126, 22)
        Me.cmbPocket4.TabIndex = 40
        Me.cmbPocket4.Tag = "4"
        Me.LabelControl121.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl121.Appearance.Options.UseFont = True
        Me.LabelControl121.Location = New System.Drawing.Point(18, 343)
        Me.LabelControl121.Name = "LabelControl121"
        Me.LabelControl121.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl121.TabIndex = 51
        Me.LabelControl121.Text = "Flap 2:"
        Me.cmbPktWidth5.Enabled = False
        Me.cmbPktWidth5.Location = New System.Drawing.Point(248, 300)
        Me.cmbPktWidth5.Name = "cmbPktWidth5"
        Me.cmbPktWidth5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktWidth5.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktWidth5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktWidth5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth5.Properties.DropDownRows = 15
        Me.cmbPktWidth5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktWidth5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth5.TabIndex = 46
        Me.cmbPktWidth5.Tag = "5"
        Me.cmbPktHeight6.Enabled = False
        Me.cmbPktHeight6.Location = New System.Drawing.Point(172, 362)
        Me.cmbPktHeight6.Name = "cmbPktHeight6"
        Me.cmbPktHeight6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktHeight6.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight6.Properties.DropDownRows = 15
        Me.cmbPktHeight6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktHeight6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight6.TabIndex = 49
        Me.cmbPktHeight6.Tag = "6"
        Me.cmbPktHeight5.Enabled = False
        Me.cmbPktHeight5.Location = New System.Drawing.Point(172, 300)
        Me.cmbPktHeight5.Name = "cmbPktHeight5"
        Me.cmbPktHeight5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktHeight5.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight5.Properties.DropDownRows = 15
        Me.cmbPktHeight5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktHeight5.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight5.TabIndex = 45
        Me.cmbPktHeight5.Tag = "5"
        Me.cmbPktWidth6.Enabled = False
        Me.cmbPktWidth6.Location = New System.Drawing.Point(248, 362)
        Me.cmbPktWidth6.Name = "cmbPktWidth6"
        Me.cmbPktWidth6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktWidth6.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth6.Properties.DropDownRows = 15
        Me.cmbPktWidth6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth6.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktWidth6.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth6.TabIndex = 50
        Me.cmbPktWidth6.Tag = "6"
        Me.LabelControl122.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl122.Appearance.Options.UseFont = True
        Me.LabelControl122.Location = New System.Drawing.Point(18, 281)
        Me.LabelControl122.Name = "LabelControl122"
        Me.LabelControl122.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl122.TabIndex = 47
        Me.LabelControl122.Text = "Flap 1:"
        Me.cmbPocket5.Location = New System.Drawing.Point(18, 300)
        Me.cmbPocket5.Name = "cmbPocket5"
        Me.cmbPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPocket5.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPocket5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket5.Properties.DropDownRows = 25
        Me.cmbPocket5.Size = New System.Drawing.Size(126, 22)
        Me.cmbPocket5.TabIndex = 44
        Me.cmbPocket5.Tag = "5"
        Me.optLPocket5.Location = New System.Drawing.Point(391, 424)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket5.Properties.Appearance.Options.UseFont = True
        Me.optLPocket5.Properties.Caption = "Trouser"
        Me.optLPocket5.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket5.Properties.RadioGroupIndex = 1
        Me.optLPocket5.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket5.TabIndex = 43
        Me.optLPocket5.TabStop = False
        Me.optLPocket5.Tag = "5"
        Me.optLPocket5.Visible = False
        Me.GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl33.Appearance.Options.UseBackColor = True
        Me.GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl33.AppearanceCaption.Options.UseFont = True
        Me.GroupControl33.Controls.Add(Me.XtraScrollableControl32)
        Me.GroupControl33.Location = New System.Drawing.Point(389, 21)
        Me.GroupControl33.Name = "GroupControl33"
        Me.GroupControl33.Size = New System.Drawing.Size(190, 344)
        Me.GroupControl33.TabIndex = 16
        Me.GroupControl33.Text = "Integrated Pocket"
        Me.XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl32.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket8)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket3)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket2)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket1)
        Me.XtraScrollableControl32.Controls.Add(Me.optLPocket0)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbLPocketHeight)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl28)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl31)
        Me.XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl32.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl32.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl32.Name = "XtraScrollableControl32"
        Me.XtraScrollableControl32.Size = New System.Drawing.Size(186, 319)
        Me.XtraScrollableControl32.TabIndex = 0
        Me.optLPocket8.Location = New System.Drawing.Point(13, 83)
        Me.optLPocket8.Name = "optLPocket8"
        Me.optLPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket8.Properties.Appearance.Options.UseFont = True
        Me.optLPocket8.Properties.Caption = "Slash"
        Me.optLPocket8.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket8.Properties.RadioGroupIndex = 1
        Me.optLPocket8.Size = New System.Drawing.Size(75, 20)
        Me.optLPocket8.TabIndex = 45
        Me.optLPocket8.TabStop = False
        Me.optLPocket8.Tag = "8"
        Me.optLPocket3.Location = New System.Drawing.Point(13, 108)
        Me.optLPocket3.Name = "optLPocket3"
        Me.optLPocket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket3.Properties.Appearance.Options.UseFont = True
        Me.optLPocket3.Properties.Caption = "Inseam"
        Me.optLPocket3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket3.Properties.RadioGroupIndex = 1
        Me.optLPocket3.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket3.TabIndex = 41
        Me.optLPocket3.TabStop = False
        Me.optLPocket3.Tag = "3"
        Me.optLPocket2.Location = New System.Drawing.Point(13, 58)
        Me.optLPocket2.Name = "optLPocket2"
        Me.optLPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket2.Properties.Appearance.Options.UseFont = True
        Me.optLPocket2.Properties.Caption = "Welt"
        Me.optLPocket2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket2.Properties.RadioGroupIndex = 1
        Me.optLPocket2.Size = New System.Drawing.Size(87, 20)
        Me.optLPocket2.TabIndex = 37
        Me.optLPocket2.TabStop = False
        Me.optLPocket2.Tag = "2"
        Me.optLPocket1.Location = New System.Drawing.Point(13, 33)
        Me.optLPocket1.Name = "optLPocket1"
        Me.optLPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket1.Properties.Appearance.Options.UseFont = True
        Me.optLPocket1.Properties.Caption = "Zip Pouch"
        Me.optLPocket1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket1.Properties.RadioGroupIndex = 1
        Me.optLPocket1.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket1.TabIndex = 36
        Me.optLPocket1.TabStop = False
        Me.optLPocket1.Tag = "1"
        Me.optLPocket0.EditValue = True
        Me.optLPocket0.Location = New System.Drawing.Point(13, 8)
        Me.optLPocket0.Name = "optLPocket0"
        Me.optLPocket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket0.Properties.Appearance.Options.UseFont = True
        Me.optLPocket0.Properties.Caption = "No Pocket"
        Me.optLPocket0.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket0.Properties.RadioGroupIndex = 1
        Me.optLPocket0.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket0.TabIndex = 35
        Me.optLPocket0.Tag = "0"
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(97, 170)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLPocketHeight.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.DropDownRows = 15
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(69, 22)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl28.Location = New System.Drawing.Point(29, 156)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl28.TabIndex = 22
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(13, 281)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(97, 278)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktBag.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.DropDownRows = 15
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktBag.Size = New System.Drawing.Size(69, 22)
        Me.cmbPktBag.TabIndex = 32
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(13, 173)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(13, 229)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(13, 255)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(45, 16)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(97, 252)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktDepth.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.DropDownRows = 15
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktDepth.Size = New System.Drawing.Size(69, 22)
        Me.cmbPktDepth.TabIndex = 29
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(97, 226)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktOpen.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.DropDownRows = 15
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = CType(2, DevExpress.XtraEditors.Controls.TextEditStyles)
        Me.cmbPktOpen.Size = New System.Drawing.Size(69, 22)
        Me.cmbPktOpen.TabIndex = 28
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl31.Location = New System.Drawing.Point(29, 205)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl31.TabIndex = 27
        Me.optLPocket4.Location = New System.Drawing.Point(391, 399)
        Me.optLPocket4.Name = "optLPocket4"
        Me.optLPocket4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket4.Properties.Appearance.Options.UseFont = True
        Me.optLPocket4.Properties.Caption = "Control"
        Me.optLPocket4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(87, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket4.Visible = False
        Me.optLPocket6.Location = New System.Drawing.Point(391, 499)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket6.Visible = False
        Me.optLPocket7.Location = New System.Drawing.Point(391, 449)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket7.Properties.RadioGroupIndex = 1
        Me.optLPocket7.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket7.TabIndex = 40
        Me.optLPocket7.TabStop = False
        Me.optLPocket7.Tag = "7"
        Me.optLPocket7.Visible = False
        Me.optLPocket10.Location = New System.Drawing.Point(391, 524)
        Me.optLPocket10.Name = "optLPocket10"
        Me.optLPocket10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket10.Properties.Appearance.Options.UseFont = True
        Me.optLPocket10.Properties.Caption = "Front Hip"
        Me.optLPocket10.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLPocket10.Properties.RadioGroupIndex = 1
        Me.optLPocket10.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket10.TabIndex = 38
        Me.optLPocket10.TabStop = False
        Me.optLPocket10.Tag = "10"
        Me.optLPocket10.Visible = False
        Me.tabDetails.AutoScroll = True
        Me.tabDetails.Controls.Add(Me.chkFKickPleat)
        Me.tabDetails.Controls.Add(Me.optHem3)
        Me.tabDetails.Controls.Add(Me.chkCfBoxPleat)
        Me.tabDetails.Controls.Add(Me.optHem1)
        Me.tabDetails.Controls.Add(Me.GroupControl7)
        Me.tabDetails.Controls.Add(Me.optHem5)
        Me.tabDetails.Controls.Add(Me.chkSFPleat)
        Me.tabDetails.Controls.Add(Me.GroupControl10)
        Me.tabDetails.Controls.Add(Me.GroupControl2)
        Me.tabDetails.Controls.Add(Me.grpPleats)
        Me.tabDetails.Controls.Add(Me.GroupControl41)
        Me.tabDetails.Controls.Add(Me.GroupControl38)
        Me.tabDetails.Controls.Add(Me.GroupControl39)
        Me.tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(827, 706)
        Me.tabDetails.Text = "Details"
        Me.chkFKickPleat.Enabled = False
        Me.chkFKickPleat.Location = New System.Drawing.Point(324, 345)
        Me.chkFKickPleat.Name = "chkFKickPleat"
        Me.chkFKickPleat.Properties.Caption = "Front Kick Pleat"
        Me.chkFKickPleat.Size = New System.Drawing.Size(110, 19)
        Me.chkFKickPleat.TabIndex = 3
        Me.chkFKickPleat.Visible = False
        Me.optHem3.Location = New System.Drawing.Point(324, 370)
        Me.optHem3.Name = "optHem3"
        Me.optHem3.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem3.Properties.Appearance.Options.UseFont = True
        Me.optHem3.Properties.Caption = "Cuffs"
        Me.optHem3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optHem3.Properties.RadioGroupIndex = 1
        Me.optHem3.Size = New System.Drawing.Size(105, 19)
        Me.optHem3.TabIndex = 2
        Me.optHem3.TabStop = False
        Me.optHem3.Tag = "3"
        Me.optHem3.Visible = False
        Me.chkCfBoxPleat.Location = New System.Drawing.Point(327, 472)
        Me.chkCfBoxPleat.Name = "chkCfBoxPleat"
        Me.chkCfBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCfBoxPleat.Properties.Appearance.Options.UseFont = True
        Me.chkCfBoxPleat.Properties.Caption = "Cf Box Pleat"
        Me.chkCfBoxPleat.Size = New System.Drawing.Size(90, 19)
        Me.chkCfBoxPleat.TabIndex = 1
        Me.chkCfBoxPleat.Visible = False
        Me.optHem1.Location = New System.Drawing.Point(324, 395)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Stirrups"
        Me.optHem1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(105, 19)
        Me.optHem1.TabIndex = 2
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        Me.optHem1.Visible = False
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl33)
        Me.GroupControl7.Location = New System.Drawing.Point(172, 275)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(142, 348)
        Me.GroupControl7.TabIndex = 64
        Me.GroupControl7.Text = "Yoke"
        Me.GroupControl7.Visible = False
        Me.XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl33.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeSeam5)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl33.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl33.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeStyle4)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeSeam3)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl33.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl33.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl33.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl33.Name = "XtraScrollableControl33"
        Me.XtraScrollableControl33.Size = New System.Drawing.Size(138, 323)
        Me.XtraScrollableControl33.TabIndex = 0
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(10, 174)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(115, 20)
        Me.optYokeSeam5.TabIndex = 24
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(10, 149)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(115, 20)
        Me.optYokeSeam4.TabIndex = 23
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        Me.chkBYoke.Location = New System.Drawing.Point(11, 35)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(91, 20)
        Me.chkBYoke.TabIndex = 19
        Me.LabelControl89.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseBackColor = True
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl89.Location = New System.Drawing.Point(9, 64)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl89.TabIndex = 18
        Me.LabelControl96.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseBackColor = True
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl96.Location = New System.Drawing.Point(8, 203)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(117, 2)
        Me.LabelControl96.TabIndex = 18
        Me.chkFYoke.Location = New System.Drawing.Point(11, 10)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFYoke.Properties.Appearance.Options.UseFont = True
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(91, 20)
        Me.chkFYoke.TabIndex = 8
        Me.optYokeStyle4.Enabled = False
        Me.optYokeStyle4.Location = New System.Drawing.Point(11, 294)
        Me.optYokeStyle4.Name = "optYokeStyle4"
        Me.optYokeStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle4.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle4.Properties.Caption = "Western"
        Me.optYokeStyle4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle4.Properties.RadioGroupIndex = 1
        Me.optYokeStyle4.Size = New System.Drawing.Size(115, 20)
        Me.optYokeStyle4.TabIndex = 7
        Me.optYokeStyle4.TabStop = False
        Me.optYokeStyle4.Tag = "4"
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(11, 268)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(115, 20)
        Me.optYokeStyle3.TabIndex = 7
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(9, 124)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Armscye"
        Me.optYokeSeam3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(115, 20)
        Me.optYokeSeam3.TabIndex = 1
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(9, 99)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
    End Sub

End Class
