Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDresses))
        Me.optLPocket4.Properties.RadioGroupIndex = 1
        Me.optLPocket4.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket4.TabIndex = 42
        Me.optLPocket4.TabStop = False
        Me.optLPocket4.Tag = "4"
        Me.optLPocket4.Visible = False
        Me.optLPocket5.Location = New System.Drawing.Point(430, 480)
        Me.optLPocket5.Name = "optLPocket5"
        Me.optLPocket5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket5.Properties.Appearance.Options.UseFont = True
        Me.optLPocket5.Properties.Caption = "Trouser"
        Me.optLPocket5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket5.Properties.RadioGroupIndex = 1
        Me.optLPocket5.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket5.TabIndex = 43
        Me.optLPocket5.TabStop = False
        Me.optLPocket5.Tag = "5"
        Me.optLPocket5.Visible = False
        Me.optLPocket6.Location = New System.Drawing.Point(430, 555)
        Me.optLPocket6.Name = "optLPocket6"
        Me.optLPocket6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket6.Properties.Appearance.Options.UseFont = True
        Me.optLPocket6.Properties.Caption = "Western"
        Me.optLPocket6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLPocket6.Properties.RadioGroupIndex = 1
        Me.optLPocket6.Size = New System.Drawing.Size(105, 20)
        Me.optLPocket6.TabIndex = 39
        Me.optLPocket6.TabStop = False
        Me.optLPocket6.Tag = "6"
        Me.optLPocket6.Visible = False
        Me.optLPocket7.Location = New System.Drawing.Point(430, 505)
        Me.optLPocket7.Name = "optLPocket7"
        Me.optLPocket7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPocket7.Properties.Appearance.Options.UseFont = True
        Me.optLPocket7.Properties.Caption = "Scoop"
        Me.optLPocket7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
        Me.tabDetails.Controls.Add(Me.grpPantWaist)
        Me.tabDetails.Controls.Add(Me.grpBelted)
        Me.tabDetails.Controls.Add(Me.GroupControl39)
        Me.tabDetails.Controls.Add(Me.GroupControl12)
        Me.tabDetails.Controls.Add(Me.GroupControl25)
        Me.tabDetails.Controls.Add(Me.grpBWaistStyle)
        Me.tabDetails.Controls.Add(Me.GroupControl5)
        Me.tabDetails.Controls.Add(Me.grpFWaistStyle)
        Me.tabDetails.Controls.Add(Me.GroupControl6)
        Me.tabDetails.Controls.Add(Me.grpYokes)
        Me.tabDetails.ImageOptions.Image = CType(resources.GetObject("tabDetails.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(846, 706)
        Me.tabDetails.Text = "Details"
        '
        'grpPantWaist
        '
        Me.grpPantWaist.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPantWaist.Appearance.Options.UseBackColor = True
        Me.grpPantWaist.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPantWaist.AppearanceCaption.Options.UseFont = True
        Me.grpPantWaist.Controls.Add(Me.XtraScrollableControl10)
        Me.grpPantWaist.Location = New System.Drawing.Point(330, 322)
        Me.grpPantWaist.Name = "grpPantWaist"
        Me.grpPantWaist.Size = New System.Drawing.Size(166, 109)
        Me.grpPantWaist.TabIndex = 11
        Me.grpPantWaist.Text = "Waistline"
        Me.grpPantWaist.Visible = False
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.optWaist12)
        Me.XtraScrollableControl10.Controls.Add(Me.optWaist3)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(162, 84)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'optWaist12
        '
        Me.optWaist12.Location = New System.Drawing.Point(11, 37)
        Me.optWaist12.Name = "optWaist12"
        Me.optWaist12.Properties.Caption = "Drawstring"
        Me.optWaist12.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist12.Properties.RadioGroupIndex = 1
        Me.optWaist12.Size = New System.Drawing.Size(121, 19)
        Me.optWaist12.TabIndex = 10
        Me.optWaist12.TabStop = False
        Me.optWaist12.Tag = "12"
        '
        'optWaist3
        '
        Me.optWaist3.EditValue = True
        Me.optWaist3.Location = New System.Drawing.Point(11, 8)
        Me.optWaist3.Name = "optWaist3"
        Me.optWaist3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaist3.Properties.Appearance.Options.UseFont = True
        Me.optWaist3.Properties.Caption = "Full Elastic"
        Me.optWaist3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optWaist3.Properties.RadioGroupIndex = 1
        Me.optWaist3.Size = New System.Drawing.Size(121, 20)
        Me.optWaist3.TabIndex = 6
        Me.optWaist3.Tag = "3"
        '
        'grpBelted
        '
        Me.grpBelted.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBelted.Appearance.Options.UseBackColor = True
        Me.grpBelted.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBelted.AppearanceCaption.Options.UseFont = True
        Me.grpBelted.Controls.Add(Me.XtraScrollableControl26)
        Me.grpBelted.Location = New System.Drawing.Point(330, 232)
        Me.grpBelted.Name = "grpBelted"
        Me.grpBelted.Size = New System.Drawing.Size(162, 81)
        Me.grpBelted.TabIndex = 375
        Me.grpBelted.Text = "Sari Waistline"
        Me.grpBelted.Visible = False
        '
        'XtraScrollableControl26
        '
        Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl26.Controls.Add(Me.chkBeltFront)
        Me.XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl26.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl26.Name = "XtraScrollableControl26"
        Me.XtraScrollableControl26.Size = New System.Drawing.Size(158, 56)
        Me.XtraScrollableControl26.TabIndex = 0
        '
        'chkBeltFront
        '
        Me.chkBeltFront.Enabled = False
        Me.chkBeltFront.Location = New System.Drawing.Point(16, 11)
        Me.chkBeltFront.Name = "chkBeltFront"
        Me.chkBeltFront.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBeltFront.Properties.Appearance.Options.UseFont = True
        Me.chkBeltFront.Properties.Caption = "Belted"
        Me.chkBeltFront.Size = New System.Drawing.Size(101, 20)
        Me.chkBeltFront.TabIndex = 376
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl75)
        Me.GroupControl39.Location = New System.Drawing.Point(170, 282)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(145, 255)
        Me.GroupControl39.TabIndex = 50
        Me.GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl75
        '
        Me.XtraScrollableControl75.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl75.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl75.Controls.Add(Me.optHem10)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem8)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem0)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem9)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem2)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem1)
        Me.XtraScrollableControl75.Controls.Add(Me.optHem7)
        Me.XtraScrollableControl75.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl75.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl75.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl75.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl75.Name = "XtraScrollableControl75"
        Me.XtraScrollableControl75.Size = New System.Drawing.Size(141, 230)
        Me.XtraScrollableControl75.TabIndex = 0
        '
        'optHem10
        '
        Me.optHem10.Location = New System.Drawing.Point(10, 154)
        Me.optHem10.Name = "optHem10"
        Me.optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem10.Properties.Appearance.Options.UseFont = True
        Me.optHem10.Properties.Caption = "Band"
        Me.optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem10.Properties.RadioGroupIndex = 1
        Me.optHem10.Size = New System.Drawing.Size(122, 20)
        Me.optHem10.TabIndex = 12
        Me.optHem10.TabStop = False
        Me.optHem10.Tag = "10"
        '
        'optHem8
        '
        Me.optHem8.Location = New System.Drawing.Point(10, 183)
        Me.optHem8.Name = "optHem8"
        Me.optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem8.Properties.Appearance.Options.UseFont = True
        Me.optHem8.Properties.Caption = "Ribbing"
        Me.optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem8.Properties.RadioGroupIndex = 1
        Me.optHem8.Size = New System.Drawing.Size(122, 20)
        Me.optHem8.TabIndex = 12
        Me.optHem8.TabStop = False
        Me.optHem8.Tag = "8"
        '
        'optHem0
        '
        Me.optHem0.EditValue = True
        Me.optHem0.Location = New System.Drawing.Point(10, 8)
        Me.optHem0.Name = "optHem0"
        Me.optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem0.Properties.Appearance.Options.UseFont = True
        Me.optHem0.Properties.Caption = "None"
        Me.optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem0.Properties.RadioGroupIndex = 1
        Me.optHem0.Size = New System.Drawing.Size(124, 20)
        Me.optHem0.TabIndex = 11
        Me.optHem0.Tag = "0"
        '
        'optHem9
        '
        Me.optHem9.Location = New System.Drawing.Point(10, 127)
        Me.optHem9.Name = "optHem9"
        Me.optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem9.Properties.Appearance.Options.UseFont = True
        Me.optHem9.Properties.Caption = "Pleats"
        Me.optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem9.Properties.RadioGroupIndex = 1
        Me.optHem9.Size = New System.Drawing.Size(124, 20)
        Me.optHem9.TabIndex = 10
        Me.optHem9.TabStop = False
        Me.optHem9.Tag = "9"
        '
        'optHem2
        '
        Me.optHem2.Location = New System.Drawing.Point(10, 66)
        Me.optHem2.Name = "optHem2"
        Me.optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem2.Properties.Appearance.Options.UseFont = True
        Me.optHem2.Properties.Caption = "Flounce"
        Me.optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem2.Properties.RadioGroupIndex = 1
        Me.optHem2.Size = New System.Drawing.Size(124, 20)
        Me.optHem2.TabIndex = 1
        Me.optHem2.TabStop = False
        Me.optHem2.Tag = "2"
        '
        'optHem1
        '
        Me.optHem1.Location = New System.Drawing.Point(10, 37)
        Me.optHem1.Name = "optHem1"
        Me.optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem1.Properties.Appearance.Options.UseFont = True
        Me.optHem1.Properties.Caption = "Ruffle"
        Me.optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem1.Properties.RadioGroupIndex = 1
        Me.optHem1.Size = New System.Drawing.Size(124, 20)
        Me.optHem1.TabIndex = 0
        Me.optHem1.TabStop = False
        Me.optHem1.Tag = "1"
        '
        'optHem7
        '
        Me.optHem7.Location = New System.Drawing.Point(10, 97)
        Me.optHem7.Name = "optHem7"
        Me.optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHem7.Properties.Appearance.Options.UseFont = True
        Me.optHem7.Properties.Caption = "Handkerchief"
        Me.optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHem7.Properties.RadioGroupIndex = 1
        Me.optHem7.Size = New System.Drawing.Size(124, 20)
        Me.optHem7.TabIndex = 9
        Me.optHem7.TabStop = False
        Me.optHem7.Tag = "7"
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl11)
        Me.GroupControl12.Location = New System.Drawing.Point(25, 19)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(128, 189)
        Me.GroupControl12.TabIndex = 46
        Me.GroupControl12.Text = "Trim Style"
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.optTrim5)
        Me.XtraScrollableControl11.Controls.Add(Me.optTrim1)
        Me.XtraScrollableControl11.Controls.Add(Me.optTrim4)
        Me.XtraScrollableControl11.Controls.Add(Me.optTrim3)
        Me.XtraScrollableControl11.Controls.Add(Me.optTrim2)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(124, 164)
        Me.XtraScrollableControl11.TabIndex = 0
        '
        'optTrim5
        '
        Me.optTrim5.Enabled = False
        Me.optTrim5.Location = New System.Drawing.Point(12, 126)
        Me.optTrim5.Name = "optTrim5"
        Me.optTrim5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrim5.Properties.Appearance.Options.UseFont = True
        Me.optTrim5.Properties.Caption = "Petals"
        Me.optTrim5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrim5.Properties.RadioGroupIndex = 1
        Me.optTrim5.Size = New System.Drawing.Size(92, 20)
        Me.optTrim5.TabIndex = 7
        Me.optTrim5.TabStop = False
        Me.optTrim5.Tag = "5"
        '
        'optTrim1
        '
        Me.optTrim1.EditValue = True
        Me.optTrim1.Enabled = False
        Me.optTrim1.Location = New System.Drawing.Point(12, 7)
        Me.optTrim1.Name = "optTrim1"
        Me.optTrim1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrim1.Properties.Appearance.Options.UseFont = True
        Me.optTrim1.Properties.Caption = "Fringe"
        Me.optTrim1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrim1.Properties.RadioGroupIndex = 1
        Me.optTrim1.Size = New System.Drawing.Size(87, 20)
        Me.optTrim1.TabIndex = 7
        Me.optTrim1.Tag = "1"
        '
        'optTrim4
        '
        Me.optTrim4.Enabled = False
        Me.optTrim4.Location = New System.Drawing.Point(13, 96)
        Me.optTrim4.Name = "optTrim4"
        Me.optTrim4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrim4.Properties.Appearance.Options.UseFont = True
        Me.optTrim4.Properties.Caption = "Pleats"
        Me.optTrim4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrim4.Properties.RadioGroupIndex = 1
        Me.optTrim4.Size = New System.Drawing.Size(92, 20)
        Me.optTrim4.TabIndex = 6
        Me.optTrim4.TabStop = False
        Me.optTrim4.Tag = "4"
        '
        'optTrim3
        '
        Me.optTrim3.Enabled = False
        Me.optTrim3.Location = New System.Drawing.Point(13, 66)
        Me.optTrim3.Name = "optTrim3"
        Me.optTrim3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrim3.Properties.Appearance.Options.UseFont = True
        Me.optTrim3.Properties.Caption = "Ruffles"
        Me.optTrim3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrim3.Properties.RadioGroupIndex = 1
        Me.optTrim3.Size = New System.Drawing.Size(92, 20)
        Me.optTrim3.TabIndex = 2
        Me.optTrim3.TabStop = False
        Me.optTrim3.Tag = "3"
        '
        'optTrim2
        '
        Me.optTrim2.Enabled = False
        Me.optTrim2.Location = New System.Drawing.Point(13, 36)
        Me.optTrim2.Name = "optTrim2"
        Me.optTrim2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrim2.Properties.Appearance.Options.UseFont = True
        Me.optTrim2.Properties.Caption = "Flounces"
        Me.optTrim2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTrim2.Properties.RadioGroupIndex = 1
        Me.optTrim2.Size = New System.Drawing.Size(92, 20)
        Me.optTrim2.TabIndex = 1
        Me.optTrim2.TabStop = False
        Me.optTrim2.Tag = "2"
        '
        'GroupControl25
        '
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl25.Location = New System.Drawing.Point(25, 345)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(128, 137)
        Me.GroupControl25.TabIndex = 364
        Me.GroupControl25.Text = "Panel Style"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optPanelStyle3)
        Me.XtraScrollableControl3.Controls.Add(Me.optPanelStyle2)
        Me.XtraScrollableControl3.Controls.Add(Me.optPanelStyle1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(124, 112)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'optPanelStyle3
        '
        Me.optPanelStyle3.Enabled = False
        Me.optPanelStyle3.Location = New System.Drawing.Point(8, 70)
        Me.optPanelStyle3.Name = "optPanelStyle3"
        Me.optPanelStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPanelStyle3.Properties.Appearance.Options.UseFont = True
        Me.optPanelStyle3.Properties.Caption = "Squared"
        Me.optPanelStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPanelStyle3.Properties.RadioGroupIndex = 1
        Me.optPanelStyle3.Size = New System.Drawing.Size(97, 20)
        Me.optPanelStyle3.TabIndex = 2
        Me.optPanelStyle3.TabStop = False
        Me.optPanelStyle3.Tag = "3"
        '
        'optPanelStyle2
        '
        Me.optPanelStyle2.Enabled = False
        Me.optPanelStyle2.Location = New System.Drawing.Point(8, 38)
        Me.optPanelStyle2.Name = "optPanelStyle2"
        Me.optPanelStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPanelStyle2.Properties.Appearance.Options.UseFont = True
        Me.optPanelStyle2.Properties.Caption = "Scalloped"
        Me.optPanelStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPanelStyle2.Properties.RadioGroupIndex = 1
        Me.optPanelStyle2.Size = New System.Drawing.Size(97, 20)
        Me.optPanelStyle2.TabIndex = 2
        Me.optPanelStyle2.TabStop = False
        Me.optPanelStyle2.Tag = "2"
        '
        'optPanelStyle1
        '
        Me.optPanelStyle1.EditValue = True
        Me.optPanelStyle1.Enabled = False
        Me.optPanelStyle1.Location = New System.Drawing.Point(8, 8)
        Me.optPanelStyle1.Name = "optPanelStyle1"
        Me.optPanelStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPanelStyle1.Properties.Appearance.Options.UseFont = True
        Me.optPanelStyle1.Properties.Caption = "Pointed"
        Me.optPanelStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPanelStyle1.Properties.RadioGroupIndex = 1
        Me.optPanelStyle1.Size = New System.Drawing.Size(97, 20)
        Me.optPanelStyle1.TabIndex = 2
        Me.optPanelStyle1.Tag = "1"
        '
        'grpBWaistStyle
        '
        Me.grpBWaistStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBWaistStyle.Appearance.Options.UseBackColor = True
        Me.grpBWaistStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBWaistStyle.AppearanceCaption.Options.UseFont = True
        Me.grpBWaistStyle.Controls.Add(Me.XtraScrollableControl68)
        Me.grpBWaistStyle.Location = New System.Drawing.Point(330, 124)
        Me.grpBWaistStyle.Name = "grpBWaistStyle"
        Me.grpBWaistStyle.Size = New System.Drawing.Size(162, 95)
        Me.grpBWaistStyle.TabIndex = 375
        Me.grpBWaistStyle.Text = "Back Waist Style"
        Me.grpBWaistStyle.Visible = False
        '
        'XtraScrollableControl68
        '
        Me.XtraScrollableControl68.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl68.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl68.Controls.Add(Me.optBWaistStyle2)
        Me.XtraScrollableControl68.Controls.Add(Me.optBWaistStyle1)
        Me.XtraScrollableControl68.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl68.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl68.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl68.Name = "XtraScrollableControl68"
        Me.XtraScrollableControl68.Size = New System.Drawing.Size(158, 70)
        Me.XtraScrollableControl68.TabIndex = 0
        '
        'optBWaistStyle2
        '
        Me.optBWaistStyle2.Enabled = False
        Me.optBWaistStyle2.Location = New System.Drawing.Point(10, 32)
        Me.optBWaistStyle2.Name = "optBWaistStyle2"
        Me.optBWaistStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistStyle2.Properties.Appearance.Options.UseFont = True
        Me.optBWaistStyle2.Properties.Caption = "Curved"
        Me.optBWaistStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle2.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle2.Size = New System.Drawing.Size(103, 20)
        Me.optBWaistStyle2.TabIndex = 1
        Me.optBWaistStyle2.TabStop = False
        Me.optBWaistStyle2.Tag = "2"
        '
        'optBWaistStyle1
        '
        Me.optBWaistStyle1.EditValue = True
        Me.optBWaistStyle1.Enabled = False
        Me.optBWaistStyle1.Location = New System.Drawing.Point(10, 7)
        Me.optBWaistStyle1.Name = "optBWaistStyle1"
        Me.optBWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistStyle1.Properties.Appearance.Options.UseFont = True
        Me.optBWaistStyle1.Properties.Caption = "Straight"
        Me.optBWaistStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBWaistStyle1.Properties.RadioGroupIndex = 1
        Me.optBWaistStyle1.Size = New System.Drawing.Size(103, 20)
        Me.optBWaistStyle1.TabIndex = 0
        Me.optBWaistStyle1.Tag = "1"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl5.Location = New System.Drawing.Point(170, 19)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(145, 136)
        Me.GroupControl5.TabIndex = 36
        Me.GroupControl5.Text = "Num Tiers"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.optTiers3)
        Me.XtraScrollableControl49.Controls.Add(Me.optTiers2)
        Me.XtraScrollableControl49.Controls.Add(Me.optTiers1)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(141, 111)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'optTiers3
        '
        Me.optTiers3.Enabled = False
        Me.optTiers3.Location = New System.Drawing.Point(8, 71)
        Me.optTiers3.Name = "optTiers3"
        Me.optTiers3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTiers3.Properties.Appearance.Options.UseFont = True
        Me.optTiers3.Properties.Caption = "5 Tiers"
        Me.optTiers3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTiers3.Properties.RadioGroupIndex = 1
        Me.optTiers3.Size = New System.Drawing.Size(87, 20)
        Me.optTiers3.TabIndex = 6
        Me.optTiers3.TabStop = False
        Me.optTiers3.Tag = "3"
        '
        'optTiers2
        '
        Me.optTiers2.Enabled = False
        Me.optTiers2.Location = New System.Drawing.Point(8, 41)
        Me.optTiers2.Name = "optTiers2"
        Me.optTiers2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTiers2.Properties.Appearance.Options.UseFont = True
        Me.optTiers2.Properties.Caption = "4 Tiers"
        Me.optTiers2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTiers2.Properties.RadioGroupIndex = 1
        Me.optTiers2.Size = New System.Drawing.Size(87, 20)
        Me.optTiers2.TabIndex = 2
        Me.optTiers2.TabStop = False
        Me.optTiers2.Tag = "2"
        '
        'optTiers1
        '
        Me.optTiers1.EditValue = True
        Me.optTiers1.Enabled = False
        Me.optTiers1.Location = New System.Drawing.Point(8, 11)
        Me.optTiers1.Name = "optTiers1"
        Me.optTiers1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTiers1.Properties.Appearance.Options.UseFont = True
        Me.optTiers1.Properties.Caption = "3 Tiers"
        Me.optTiers1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTiers1.Properties.RadioGroupIndex = 1
        Me.optTiers1.Size = New System.Drawing.Size(87, 20)
        Me.optTiers1.TabIndex = 1
        Me.optTiers1.Tag = "1"
        '
        'grpFWaistStyle
        '
        Me.grpFWaistStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpFWaistStyle.Appearance.Options.UseBackColor = True
        Me.grpFWaistStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFWaistStyle.AppearanceCaption.Options.UseFont = True
        Me.grpFWaistStyle.Controls.Add(Me.XtraScrollableControl67)
        Me.grpFWaistStyle.Location = New System.Drawing.Point(330, 19)
        Me.grpFWaistStyle.Name = "grpFWaistStyle"
        Me.grpFWaistStyle.Size = New System.Drawing.Size(162, 95)
        Me.grpFWaistStyle.TabIndex = 374
        Me.grpFWaistStyle.Text = "Front Waist Style"
        Me.grpFWaistStyle.Visible = False
        '
        'XtraScrollableControl67
        '
        Me.XtraScrollableControl67.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl67.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl67.Controls.Add(Me.optFWaistStyle2)
        Me.XtraScrollableControl67.Controls.Add(Me.optFWaistStyle1)
        Me.XtraScrollableControl67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl67.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl67.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl67.Name = "XtraScrollableControl67"
        Me.XtraScrollableControl67.Size = New System.Drawing.Size(158, 70)
        Me.XtraScrollableControl67.TabIndex = 0
        '
        'optFWaistStyle2
        '
        Me.optFWaistStyle2.Enabled = False
        Me.optFWaistStyle2.Location = New System.Drawing.Point(10, 31)
        Me.optFWaistStyle2.Name = "optFWaistStyle2"
        Me.optFWaistStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistStyle2.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle2.Properties.Caption = "Curved"
        Me.optFWaistStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle2.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle2.Size = New System.Drawing.Size(103, 20)
        Me.optFWaistStyle2.TabIndex = 1
        Me.optFWaistStyle2.TabStop = False
        Me.optFWaistStyle2.Tag = "2"
        '
        'optFWaistStyle1
        '
        Me.optFWaistStyle1.EditValue = True
        Me.optFWaistStyle1.Enabled = False
        Me.optFWaistStyle1.Location = New System.Drawing.Point(10, 6)
        Me.optFWaistStyle1.Name = "optFWaistStyle1"
        Me.optFWaistStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistStyle1.Properties.Appearance.Options.UseFont = True
        Me.optFWaistStyle1.Properties.Caption = "Straight"
        Me.optFWaistStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFWaistStyle1.Properties.RadioGroupIndex = 1
        Me.optFWaistStyle1.Size = New System.Drawing.Size(103, 20)
        Me.optFWaistStyle1.TabIndex = 0
        Me.optFWaistStyle1.Tag = "1"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl48)
        Me.GroupControl6.Location = New System.Drawing.Point(25, 214)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(128, 121)
        Me.GroupControl6.TabIndex = 37
        Me.GroupControl6.Text = "Inset Panel"
        '
        'XtraScrollableControl48
        '
        Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl48.Controls.Add(Me.optInsetPanel3)
        Me.XtraScrollableControl48.Controls.Add(Me.optInsetPanel2)
        Me.XtraScrollableControl48.Controls.Add(Me.optInsetPanel1)
        Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
        Me.XtraScrollableControl48.Size = New System.Drawing.Size(124, 96)
        Me.XtraScrollableControl48.TabIndex = 0
        '
        'optInsetPanel3
        '
        Me.optInsetPanel3.Enabled = False
        Me.optInsetPanel3.Location = New System.Drawing.Point(12, 62)
        Me.optInsetPanel3.Name = "optInsetPanel3"
        Me.optInsetPanel3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInsetPanel3.Properties.Appearance.Options.UseFont = True
        Me.optInsetPanel3.Properties.Caption = "Pleated"
        Me.optInsetPanel3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optInsetPanel3.Properties.RadioGroupIndex = 1
        Me.optInsetPanel3.Size = New System.Drawing.Size(93, 20)
        Me.optInsetPanel3.TabIndex = 2
        Me.optInsetPanel3.TabStop = False
        Me.optInsetPanel3.Tag = "3"
        '
        'optInsetPanel2
        '
        Me.optInsetPanel2.Enabled = False
        Me.optInsetPanel2.Location = New System.Drawing.Point(12, 32)
        Me.optInsetPanel2.Name = "optInsetPanel2"
        Me.optInsetPanel2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInsetPanel2.Properties.Appearance.Options.UseFont = True
        Me.optInsetPanel2.Properties.Caption = "Gathered"
        Me.optInsetPanel2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optInsetPanel2.Properties.RadioGroupIndex = 1
        Me.optInsetPanel2.Size = New System.Drawing.Size(93, 20)
        Me.optInsetPanel2.TabIndex = 2
        Me.optInsetPanel2.TabStop = False
        Me.optInsetPanel2.Tag = "2"
        '
        'optInsetPanel1
        '
        Me.optInsetPanel1.EditValue = True
        Me.optInsetPanel1.Enabled = False
        Me.optInsetPanel1.Location = New System.Drawing.Point(12, 4)
        Me.optInsetPanel1.Name = "optInsetPanel1"
        Me.optInsetPanel1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInsetPanel1.Properties.Appearance.Options.UseFont = True
        Me.optInsetPanel1.Properties.Caption = "Flared"
        Me.optInsetPanel1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optInsetPanel1.Properties.RadioGroupIndex = 1
        Me.optInsetPanel1.Size = New System.Drawing.Size(93, 20)
        Me.optInsetPanel1.TabIndex = 1
        Me.optInsetPanel1.Tag = "1"
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl7)
        Me.grpYokes.Location = New System.Drawing.Point(170, 166)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(145, 99)
        Me.grpYokes.TabIndex = 368
        Me.grpYokes.Text = "Yoke"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl7.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(141, 74)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(12, 40)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(83, 20)
        Me.optYokeStyle3.TabIndex = 25
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.EditValue = True
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(12, 10)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(83, 20)
        Me.optYokeStyle2.TabIndex = 24
        Me.optYokeStyle2.Tag = "2"
        '
        'tabSettings
        '
        Me.tabSettings.AutoScroll = True

    End Sub
End Class
