Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        '
        'optRollType2
        '
        Me.optRollType2.Size = New System.Drawing.Size(77, 20)
        Me.optRollType2.TabIndex = 1
        Me.optRollType2.TabStop = False
        Me.optRollType2.Tag = "2"
        '
        'optRollType1
        '
        Me.optRollType1.Enabled = False
        Me.optRollType1.Location = New System.Drawing.Point(12, 8)
        Me.optRollType1.Name = "optRollType1"
        Me.optRollType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRollType1.Properties.Appearance.Options.UseFont = True
        Me.optRollType1.Properties.Caption = "Built Up"
        Me.optRollType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optRollType1.Properties.RadioGroupIndex = 1
        Me.optRollType1.Size = New System.Drawing.Size(77, 20)
        Me.optRollType1.TabIndex = 0
        Me.optRollType1.TabStop = False
        Me.optRollType1.Tag = "1"
        '
        'grpCollarShawlNotch
        '
        Me.grpCollarShawlNotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarShawlNotch.Appearance.Options.UseBackColor = True
        Me.grpCollarShawlNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarShawlNotch.AppearanceCaption.Options.UseFont = True
        Me.grpCollarShawlNotch.Controls.Add(Me.XtraScrollableControl26)
        Me.grpCollarShawlNotch.Location = New System.Drawing.Point(320, 12)
        Me.grpCollarShawlNotch.Name = "grpCollarShawlNotch"
        Me.grpCollarShawlNotch.Size = New System.Drawing.Size(121, 116)
        Me.grpCollarShawlNotch.TabIndex = 44
        Me.grpCollarShawlNotch.Text = "Shawl Notch"
        '
        'XtraScrollableControl26
        '
        Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType3)
        Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType2)
        Me.XtraScrollableControl26.Controls.Add(Me.optShawlNotchType1)
        Me.XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl26.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl26.Name = "XtraScrollableControl26"
        Me.XtraScrollableControl26.Size = New System.Drawing.Size(117, 91)
        Me.XtraScrollableControl26.TabIndex = 0
        '
        'optShawlNotchType3
        '
        Me.optShawlNotchType3.Location = New System.Drawing.Point(12, 54)
        Me.optShawlNotchType3.Name = "optShawlNotchType3"
        Me.optShawlNotchType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShawlNotchType3.Properties.Appearance.Options.UseFont = True
        Me.optShawlNotchType3.Properties.Caption = "Round"
        Me.optShawlNotchType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType3.Properties.RadioGroupIndex = 1
        Me.optShawlNotchType3.Size = New System.Drawing.Size(86, 20)
        Me.optShawlNotchType3.TabIndex = 2
        Me.optShawlNotchType3.TabStop = False
        Me.optShawlNotchType3.Tag = "3"
        '
        'optShawlNotchType2
        '
        Me.optShawlNotchType2.Location = New System.Drawing.Point(12, 29)
        Me.optShawlNotchType2.Name = "optShawlNotchType2"
        Me.optShawlNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShawlNotchType2.Properties.Appearance.Options.UseFont = True
        Me.optShawlNotchType2.Properties.Caption = "Square"
        Me.optShawlNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType2.Properties.RadioGroupIndex = 1
        Me.optShawlNotchType2.Size = New System.Drawing.Size(86, 20)
        Me.optShawlNotchType2.TabIndex = 1
        Me.optShawlNotchType2.TabStop = False
        Me.optShawlNotchType2.Tag = "2"
        '
        'optShawlNotchType1
        '
        Me.optShawlNotchType1.EditValue = True
        Me.optShawlNotchType1.Location = New System.Drawing.Point(12, 4)
        Me.optShawlNotchType1.Name = "optShawlNotchType1"
        Me.optShawlNotchType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShawlNotchType1.Properties.Appearance.Options.UseFont = True
        Me.optShawlNotchType1.Properties.Caption = "V-Notch"
        Me.optShawlNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optShawlNotchType1.Properties.RadioGroupIndex = 1
        Me.optShawlNotchType1.Size = New System.Drawing.Size(86, 20)
        Me.optShawlNotchType1.TabIndex = 0
        Me.optShawlNotchType1.Tag = "1"
        '
        'grpCollarNotch
        '
        Me.grpCollarNotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarNotch.Appearance.Options.UseBackColor = True
        Me.grpCollarNotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarNotch.AppearanceCaption.Options.UseFont = True
        Me.grpCollarNotch.Controls.Add(Me.XtraScrollableControl27)
        Me.grpCollarNotch.Location = New System.Drawing.Point(188, 302)
        Me.grpCollarNotch.Name = "grpCollarNotch"
        Me.grpCollarNotch.Size = New System.Drawing.Size(119, 91)
        Me.grpCollarNotch.TabIndex = 43
        Me.grpCollarNotch.Text = "Notch Shape"
        '
        'XtraScrollableControl27
        '
        Me.XtraScrollableControl27.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl27.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl27.Controls.Add(Me.optNotchType2)
        Me.XtraScrollableControl27.Controls.Add(Me.optNotchType1)
        Me.XtraScrollableControl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl27.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl27.Name = "XtraScrollableControl27"
        Me.XtraScrollableControl27.Size = New System.Drawing.Size(115, 66)
        Me.XtraScrollableControl27.TabIndex = 0
        '
        'optNotchType2
        '
        Me.optNotchType2.Location = New System.Drawing.Point(8, 33)
        Me.optNotchType2.Name = "optNotchType2"
        Me.optNotchType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNotchType2.Properties.Appearance.Options.UseFont = True
        Me.optNotchType2.Properties.Caption = "Clover"
        Me.optNotchType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNotchType2.Properties.RadioGroupIndex = 1
        Me.optNotchType2.Size = New System.Drawing.Size(86, 20)
        Me.optNotchType2.TabIndex = 1
        Me.optNotchType2.TabStop = False
        Me.optNotchType2.Tag = "2"
        '
        'optNotchType1
        '
        Me.optNotchType1.EditValue = True
        Me.optNotchType1.Location = New System.Drawing.Point(8, 6)
        Me.optNotchType1.Name = "optNotchType1"
        Me.optNotchType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNotchType1.Properties.Appearance.Options.UseFont = True
        Me.optNotchType1.Properties.Caption = "Straight"
        Me.optNotchType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optNotchType1.Properties.RadioGroupIndex = 1
        Me.optNotchType1.Size = New System.Drawing.Size(86, 20)
        Me.optNotchType1.TabIndex = 0
        Me.optNotchType1.Tag = "1"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl51)
        Me.GroupControl5.Location = New System.Drawing.Point(188, 404)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(162, 93)
        Me.GroupControl5.TabIndex = 41
        Me.GroupControl5.Text = "Jacket Lining"
        '
        'XtraScrollableControl51
        '
        Me.XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl51.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl51.Controls.Add(Me.optLining1)
        Me.XtraScrollableControl51.Controls.Add(Me.optLining2)
        Me.XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl51.Name = "XtraScrollableControl51"
        Me.XtraScrollableControl51.Size = New System.Drawing.Size(158, 68)
        Me.XtraScrollableControl51.TabIndex = 0
        '
        'optLining1
        '
        Me.optLining1.EditValue = True
        Me.optLining1.Location = New System.Drawing.Point(15, 6)
        Me.optLining1.Name = "optLining1"
        Me.optLining1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLining1.Properties.Appearance.Options.UseFont = True
        Me.optLining1.Properties.Caption = "Facings Only"
        Me.optLining1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLining1.Properties.RadioGroupIndex = 1
        Me.optLining1.Size = New System.Drawing.Size(131, 20)
        Me.optLining1.TabIndex = 1
        Me.optLining1.Tag = "1"
        '
        'optLining2
        '
        Me.optLining2.Location = New System.Drawing.Point(15, 32)
        Me.optLining2.Name = "optLining2"
        Me.optLining2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLining2.Properties.Appearance.Options.UseFont = True
        Me.optLining2.Properties.Caption = "Lining and Facings"
        Me.optLining2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLining2.Properties.RadioGroupIndex = 1
        Me.optLining2.Size = New System.Drawing.Size(131, 20)
        Me.optLining2.TabIndex = 0
        Me.optLining2.TabStop = False
        Me.optLining2.Tag = "2"
        '
        'tabPocket
        '
        Me.tabPocket.AutoScroll = True
        Me.tabPocket.Controls.Add(Me.optLPocket9)
        Me.tabPocket.Controls.Add(Me.optLPocket11)
        Me.tabPocket.Controls.Add(Me.GroupControl1)
        Me.tabPocket.Controls.Add(Me.optLPocket5)
        Me.tabPocket.Controls.Add(Me.optLPocket4)
        Me.tabPocket.Controls.Add(Me.optLPocket10)
        Me.tabPocket.Controls.Add(Me.GroupControl33)
        Me.tabPocket.Controls.Add(Me.optLPocket7)
        Me.tabPocket.Controls.Add(Me.optLPocket6)
        Me.tabPocket.ImageOptions.Image = CType(resources.GetObject("tabPocket.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPocket.Name = "tabPocket"
        Me.tabPocket.Size = New System.Drawing.Size(887, 706)
        Me.tabPocket.Text = "Pocket"
        '
        'optLPocket9
        '
        Me.optLPocket9.Location = New System.Drawing.Point(407, 504)
        Me.optLPocket9.Name = "optLPocket9"
        Me.optLPocket9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket9.Properties.Appearance.Options.UseFont = True
        Me.optLPocket9.Properties.Caption = "Jeans"
        Me.optLPocket9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket9.Properties.RadioGroupIndex = 1
        Me.optLPocket9.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket9.TabIndex = 44
        Me.optLPocket9.TabStop = False
        Me.optLPocket9.Tag = "9"
        Me.optLPocket9.Visible = False
        '
        'optLPocket11
        '
        Me.optLPocket11.Location = New System.Drawing.Point(407, 379)
        Me.optLPocket11.Name = "optLPocket11"
        Me.optLPocket11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket11.Properties.Appearance.Options.UseFont = True
        Me.optLPocket11.Properties.Caption = "Inset"
        Me.optLPocket11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket11.Properties.RadioGroupIndex = 1
        Me.optLPocket11.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket11.TabIndex = 145
        Me.optLPocket11.TabStop = False
        Me.optLPocket11.Tag = "11"
        Me.optLPocket11.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl61)
        Me.GroupControl1.Location = New System.Drawing.Point(23, 14)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(346, 575)
        Me.GroupControl1.TabIndex = 144
        Me.GroupControl1.Text = "Applied Pockets"
        '
        'XtraScrollableControl61
        '
        Me.XtraScrollableControl61.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl61.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl113)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth1)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight1)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl114)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl115)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket1)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth2)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight2)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl116)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket8)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket2)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl117)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth3)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight8)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight3)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth8)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl118)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket7)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket3)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl119)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth4)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight7)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight4)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth7)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl120)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket6)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket4)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl121)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth5)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight6)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktHeight5)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPktWidth6)
        Me.XtraScrollableControl61.Controls.Add(Me.LabelControl122)
        Me.XtraScrollableControl61.Controls.Add(Me.cmbPocket5)
        Me.XtraScrollableControl61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl61.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl61.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl61.Name = "XtraScrollableControl61"
        Me.XtraScrollableControl61.Size = New System.Drawing.Size(342, 550)
        Me.XtraScrollableControl61.TabIndex = 0
        '
        'LabelControl113
        '
        Me.LabelControl113.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl113.Appearance.Options.UseFont = True
        Me.LabelControl113.Location = New System.Drawing.Point(18, 31)
        Me.LabelControl113.Name = "LabelControl113"
        Me.LabelControl113.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl113.TabIndex = 31
        Me.LabelControl113.Text = "Pocket 1:"
        '
        'cmbPktWidth1
        '
        Me.cmbPktWidth1.Enabled = False
        Me.cmbPktWidth1.Location = New System.Drawing.Point(256, 56)
        Me.cmbPktWidth1.Name = "cmbPktWidth1"
        Me.cmbPktWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth1.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth1.Properties.DropDownRows = 15
        Me.cmbPktWidth1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth1.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth1.TabIndex = 29
        Me.cmbPktWidth1.Tag = "1"
        '
        'cmbPktHeight1
        '
        Me.cmbPktHeight1.Enabled = False
        Me.cmbPktHeight1.Location = New System.Drawing.Point(180, 56)
        Me.cmbPktHeight1.Name = "cmbPktHeight1"
        Me.cmbPktHeight1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight1.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight1.Properties.DropDownRows = 15
        Me.cmbPktHeight1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight1.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight1.TabIndex = 28
        Me.cmbPktHeight1.Tag = "1"
        '
        'LabelControl114
        '
        Me.LabelControl114.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl114.Appearance.Options.UseFont = True
        Me.LabelControl114.Location = New System.Drawing.Point(269, 13)
        Me.LabelControl114.Name = "LabelControl114"
        Me.LabelControl114.Size = New System.Drawing.Size(44, 16)
        Me.LabelControl114.TabIndex = 30
        Me.LabelControl114.Text = "Width:"
        '
        'LabelControl115
        '
        Me.LabelControl115.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl115.Appearance.Options.UseFont = True
        Me.LabelControl115.Location = New System.Drawing.Point(189, 13)
        Me.LabelControl115.Name = "LabelControl115"
        Me.LabelControl115.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl115.TabIndex = 31
        Me.LabelControl115.Text = "Height:"
        '
        'cmbPocket1
        '
        Me.cmbPocket1.Location = New System.Drawing.Point(18, 56)
        Me.cmbPocket1.Name = "cmbPocket1"
        Me.cmbPocket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket1.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket1.Properties.DropDownRows = 25
        Me.cmbPocket1.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket1.TabIndex = 20
        Me.cmbPocket1.Tag = "1"
        '
        'cmbPktWidth2
        '
        Me.cmbPktWidth2.Enabled = False
        Me.cmbPktWidth2.Location = New System.Drawing.Point(256, 119)
        Me.cmbPktWidth2.Name = "cmbPktWidth2"
        Me.cmbPktWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth2.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth2.Properties.DropDownRows = 15
        Me.cmbPktWidth2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth2.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth2.TabIndex = 34
        Me.cmbPktWidth2.Tag = "2"
        '
        'cmbPktHeight2
        '
        Me.cmbPktHeight2.Enabled = False
        Me.cmbPktHeight2.Location = New System.Drawing.Point(180, 119)
        Me.cmbPktHeight2.Name = "cmbPktHeight2"
        Me.cmbPktHeight2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight2.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight2.Properties.DropDownRows = 15
        Me.cmbPktHeight2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight2.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight2.TabIndex = 33
        Me.cmbPktHeight2.Tag = "2"
        '
        'LabelControl116
        '
        Me.LabelControl116.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl116.Appearance.Options.UseFont = True
        Me.LabelControl116.Location = New System.Drawing.Point(18, 94)
        Me.LabelControl116.Name = "LabelControl116"
        Me.LabelControl116.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl116.TabIndex = 35
        Me.LabelControl116.Text = "Pocket 2:"
        '
        'cmbPocket8
        '
        Me.cmbPocket8.Location = New System.Drawing.Point(18, 497)
        Me.cmbPocket8.Name = "cmbPocket8"
        Me.cmbPocket8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket8.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket8.Properties.DropDownRows = 25
        Me.cmbPocket8.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket8.TabIndex = 56
        Me.cmbPocket8.Tag = "8"
        '
        'cmbPocket2
        '
        Me.cmbPocket2.Location = New System.Drawing.Point(18, 119)
        Me.cmbPocket2.Name = "cmbPocket2"
        Me.cmbPocket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket2.Properties.Appearance.Options.UseFont = True
        Me.cmbPocket2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPocket2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPocket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket2.Properties.DropDownRows = 25
        Me.cmbPocket2.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket2.TabIndex = 32
        Me.cmbPocket2.Tag = "2"
        '
        'LabelControl117
        '
        Me.LabelControl117.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl117.Appearance.Options.UseFont = True
        Me.LabelControl117.Location = New System.Drawing.Point(18, 472)
        Me.LabelControl117.Name = "LabelControl117"
        Me.LabelControl117.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl117.TabIndex = 59
        Me.LabelControl117.Text = "Flap 4:"
        '
        'cmbPktWidth3
        '
        Me.cmbPktWidth3.Enabled = False
        Me.cmbPktWidth3.Location = New System.Drawing.Point(256, 182)
        Me.cmbPktWidth3.Name = "cmbPktWidth3"
        Me.cmbPktWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth3.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth3.Properties.DropDownRows = 15
        Me.cmbPktWidth3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth3.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth3.TabIndex = 38
        Me.cmbPktWidth3.Tag = "3"
        '
        'cmbPktHeight8
        '
        Me.cmbPktHeight8.Enabled = False
        Me.cmbPktHeight8.Location = New System.Drawing.Point(180, 497)
        Me.cmbPktHeight8.Name = "cmbPktHeight8"
        Me.cmbPktHeight8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight8.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight8.Properties.DropDownRows = 15
        Me.cmbPktHeight8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight8.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight8.TabIndex = 57
        Me.cmbPktHeight8.Tag = "8"
        '
        'cmbPktHeight3
        '
        Me.cmbPktHeight3.Enabled = False
        Me.cmbPktHeight3.Location = New System.Drawing.Point(180, 182)
        Me.cmbPktHeight3.Name = "cmbPktHeight3"
        Me.cmbPktHeight3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight3.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight3.Properties.DropDownRows = 15
        Me.cmbPktHeight3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight3.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight3.TabIndex = 37
        Me.cmbPktHeight3.Tag = "3"
        '
        'cmbPktWidth8
        '
        Me.cmbPktWidth8.Enabled = False
        Me.cmbPktWidth8.Location = New System.Drawing.Point(256, 497)
        Me.cmbPktWidth8.Name = "cmbPktWidth8"
        Me.cmbPktWidth8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth8.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth8.Properties.DropDownRows = 15
        Me.cmbPktWidth8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth8.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth8.TabIndex = 58
        Me.cmbPktWidth8.Tag = "8"
        '
        'LabelControl118
        '
        Me.LabelControl118.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl118.Appearance.Options.UseFont = True
        Me.LabelControl118.Location = New System.Drawing.Point(18, 157)
        Me.LabelControl118.Name = "LabelControl118"
        Me.LabelControl118.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl118.TabIndex = 39
        Me.LabelControl118.Text = "Pocket 3:"
        '
        'cmbPocket7
        '
        Me.cmbPocket7.Location = New System.Drawing.Point(18, 434)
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
        Me.cmbPocket3.Location = New System.Drawing.Point(18, 182)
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
        Me.LabelControl119.Location = New System.Drawing.Point(18, 409)
        Me.LabelControl119.Name = "LabelControl119"
        Me.LabelControl119.Size = New System.Drawing.Size(46, 16)
        Me.LabelControl119.TabIndex = 55
        Me.LabelControl119.Text = "Flap 3:"
        '
        'cmbPktWidth4
        '
        Me.cmbPktWidth4.Enabled = False
        Me.cmbPktWidth4.Location = New System.Drawing.Point(256, 245)
        Me.cmbPktWidth4.Name = "cmbPktWidth4"
        Me.cmbPktWidth4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth4.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth4.Properties.DropDownRows = 15
        Me.cmbPktWidth4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth4.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth4.TabIndex = 42
        Me.cmbPktWidth4.Tag = "4"
        '
        'cmbPktHeight7
        '
        Me.cmbPktHeight7.Enabled = False
        Me.cmbPktHeight7.Location = New System.Drawing.Point(180, 434)
        Me.cmbPktHeight7.Name = "cmbPktHeight7"
        Me.cmbPktHeight7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight7.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight7.Properties.DropDownRows = 15
        Me.cmbPktHeight7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight7.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight7.TabIndex = 53
        Me.cmbPktHeight7.Tag = "7"
        '
        'cmbPktHeight4
        '
        Me.cmbPktHeight4.Enabled = False
        Me.cmbPktHeight4.Location = New System.Drawing.Point(180, 245)
        Me.cmbPktHeight4.Name = "cmbPktHeight4"
        Me.cmbPktHeight4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight4.Properties.Appearance.Options.UseFont = True
        Me.cmbPktHeight4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktHeight4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktHeight4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight4.Properties.DropDownRows = 15
        Me.cmbPktHeight4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktHeight4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktHeight4.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight4.TabIndex = 41
        Me.cmbPktHeight4.Tag = "4"
        '
        'cmbPktWidth7
        '
        Me.cmbPktWidth7.Enabled = False
        Me.cmbPktWidth7.Location = New System.Drawing.Point(256, 434)
        Me.cmbPktWidth7.Name = "cmbPktWidth7"
        Me.cmbPktWidth7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth7.Properties.Appearance.Options.UseFont = True
        Me.cmbPktWidth7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbPktWidth7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPktWidth7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth7.Properties.DropDownRows = 15
        Me.cmbPktWidth7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktWidth7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktWidth7.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth7.TabIndex = 54
        Me.cmbPktWidth7.Tag = "7"
        '
        'LabelControl120
        '
        Me.LabelControl120.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl120.Appearance.Options.UseFont = True
        Me.LabelControl120.Location = New System.Drawing.Point(18, 220)
        Me.LabelControl120.Name = "LabelControl120"
        Me.LabelControl120.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl120.TabIndex = 43
        Me.LabelControl120.Text = "Pocket 4:"
        '
        'cmbPocket6
        '
        Me.cmbPocket6.Location = New System.Drawing.Point(18, 371)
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
        Me.cmbPocket4.Location = New System.Drawing.Point(18, 245)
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
    End Sub
End Class
