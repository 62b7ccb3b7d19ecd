Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        optHemShape5.Properties.Appearance.Options.UseFont = True
        optHemShape5.Properties.Caption = "V-Side"
        optHemShape5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape5.Properties.RadioGroupIndex = 1
        optHemShape5.Size = New System.Drawing.Size(118, 20)
        optHemShape5.TabIndex = 7
        optHemShape5.TabStop = False
        optHemShape5.Tag = "5"
        optHemShape4.Location = New System.Drawing.Point(14, 83)
        optHemShape4.Name = "optHemShape4"
        optHemShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape4.Properties.Appearance.Options.UseFont = True
        optHemShape4.Properties.Caption = "V-Center"
        optHemShape4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape4.Properties.RadioGroupIndex = 1
        optHemShape4.Size = New System.Drawing.Size(118, 20)
        optHemShape4.TabIndex = 6
        optHemShape4.TabStop = False
        optHemShape4.Tag = "4"
        optHemShape3.Location = New System.Drawing.Point(14, 58)
        optHemShape3.Name = "optHemShape3"
        optHemShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape3.Properties.Appearance.Options.UseFont = True
        optHemShape3.Properties.Caption = "V-Front"
        optHemShape3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape3.Properties.RadioGroupIndex = 1
        optHemShape3.Size = New System.Drawing.Size(118, 20)
        optHemShape3.TabIndex = 2
        optHemShape3.TabStop = False
        optHemShape3.Tag = "3"
        optHemShape2.Location = New System.Drawing.Point(14, 33)
        optHemShape2.Name = "optHemShape2"
        optHemShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape2.Properties.Appearance.Options.UseFont = True
        optHemShape2.Properties.Caption = "Shirt Tail"
        optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape2.Properties.RadioGroupIndex = 1
        optHemShape2.Size = New System.Drawing.Size(118, 20)
        optHemShape2.TabIndex = 1
        optHemShape2.TabStop = False
        optHemShape2.Tag = "2"
        optHemShape1.EditValue = True
        optHemShape1.Location = New System.Drawing.Point(14, 8)
        optHemShape1.Name = "optHemShape1"
        optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHemShape1.Properties.Appearance.Options.UseFont = True
        optHemShape1.Properties.Caption = "Straight"
        optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape1.Properties.RadioGroupIndex = 1
        optHemShape1.Size = New System.Drawing.Size(118, 20)
        optHemShape1.TabIndex = 0
        optHemShape1.Tag = "1"
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(368, 205)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(184, 138)
        GroupControl40.TabIndex = 60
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
        XtraScrollableControl39.Size = New System.Drawing.Size(180, 113)
        XtraScrollableControl39.TabIndex = 0
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(10, 71)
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
        optGodetStyle2.Location = New System.Drawing.Point(10, 41)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(101, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(10, 10)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(90, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        GroupControl39.Appearance.Options.UseBackColor = True
        GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl39.AppearanceCaption.Options.UseFont = True
        GroupControl39.Controls.Add(XtraScrollableControl38)
        GroupControl39.Location = New System.Drawing.Point(19, 295)
        GroupControl39.Name = "GroupControl39"
        GroupControl39.Size = New System.Drawing.Size(153, 328)
        GroupControl39.TabIndex = 58
        GroupControl39.Text = "Hemline"
        XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl38.Appearance.Options.UseBackColor = True
        XtraScrollableControl38.Controls.Add(optHem10)
        XtraScrollableControl38.Controls.Add(optHem0)
        XtraScrollableControl38.Controls.Add(optHem9)
        XtraScrollableControl38.Controls.Add(optHem8)
        XtraScrollableControl38.Controls.Add(optHem7)
        XtraScrollableControl38.Controls.Add(optHem6)
        XtraScrollableControl38.Controls.Add(optHem5)
        XtraScrollableControl38.Controls.Add(optHem4)
        XtraScrollableControl38.Controls.Add(optHem3)
        XtraScrollableControl38.Controls.Add(optHem2)
        XtraScrollableControl38.Controls.Add(optHem1)
        XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl38.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl38.Name = "XtraScrollableControl38"
        XtraScrollableControl38.Size = New System.Drawing.Size(149, 303)
        XtraScrollableControl38.TabIndex = 0
        optHem10.Location = New System.Drawing.Point(10, 260)
        optHem10.Name = "optHem10"
        optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem10.Properties.Appearance.Options.UseFont = True
        optHem10.Properties.Caption = "Band"
        optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem10.Properties.RadioGroupIndex = 1
        optHem10.Size = New System.Drawing.Size(136, 20)
        optHem10.TabIndex = 13
        optHem10.TabStop = False
        optHem10.Tag = "10"
        optHem0.EditValue = True
        optHem0.Location = New System.Drawing.Point(10, 8)
        optHem0.Name = "optHem0"
        optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem0.Properties.Appearance.Options.UseFont = True
        optHem0.Properties.Caption = "None"
        optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem0.Properties.RadioGroupIndex = 1
        optHem0.Size = New System.Drawing.Size(138, 20)
        optHem0.TabIndex = 11
        optHem0.Tag = "0"
        optHem9.Location = New System.Drawing.Point(10, 233)
        optHem9.Name = "optHem9"
        optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem9.Properties.Appearance.Options.UseFont = True
        optHem9.Properties.Caption = "Pleats"
        optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem9.Properties.RadioGroupIndex = 1
        optHem9.Size = New System.Drawing.Size(138, 20)
        optHem9.TabIndex = 10
        optHem9.TabStop = False
        optHem9.Tag = "9"
        optHem8.Location = New System.Drawing.Point(10, 208)
        optHem8.Name = "optHem8"
        optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem8.Properties.Appearance.Options.UseFont = True
        optHem8.Properties.Caption = "Ribbing"
        optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem8.Properties.RadioGroupIndex = 1
        optHem8.Size = New System.Drawing.Size(138, 20)
        optHem8.TabIndex = 10
        optHem8.TabStop = False
        optHem8.Tag = "8"
        optHem7.Location = New System.Drawing.Point(10, 183)
        optHem7.Name = "optHem7"
        optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem7.Properties.Appearance.Options.UseFont = True
        optHem7.Properties.Caption = "Handkerchief"
        optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem7.Properties.RadioGroupIndex = 1
        optHem7.Size = New System.Drawing.Size(138, 20)
        optHem7.TabIndex = 9
        optHem7.TabStop = False
        optHem7.Tag = "7"
        optHem6.Location = New System.Drawing.Point(10, 158)
        optHem6.Name = "optHem6"
        optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem6.Properties.Appearance.Options.UseFont = True
        optHem6.Properties.Caption = "Godets"
        optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem6.Properties.RadioGroupIndex = 1
        optHem6.Size = New System.Drawing.Size(138, 20)
        optHem6.TabIndex = 8
        optHem6.TabStop = False
        optHem6.Tag = "6"
        optHem5.Location = New System.Drawing.Point(10, 133)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Points"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(138, 20)
        optHem5.TabIndex = 7
        optHem5.TabStop = False
        optHem5.Tag = "5"
        optHem4.Location = New System.Drawing.Point(10, 108)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Scallops"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(138, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        optHem3.Location = New System.Drawing.Point(10, 83)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Graduated"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(138, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        optHem2.Location = New System.Drawing.Point(10, 58)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Flounce"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(138, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        optHem1.Location = New System.Drawing.Point(10, 33)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Ruffle"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(138, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        grpPleats.Appearance.BackColor = System.Drawing.Color.White
        grpPleats.Appearance.Options.UseBackColor = True
        grpPleats.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpPleats.AppearanceCaption.Options.UseFont = True
        grpPleats.Controls.Add(XtraScrollableControl11)
        grpPleats.Location = New System.Drawing.Point(368, 16)
        grpPleats.Name = "grpPleats"
        grpPleats.Size = New System.Drawing.Size(184, 183)
        grpPleats.TabIndex = 46
        grpPleats.Text = "Pleats/Plackets"
        XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl11.Appearance.Options.UseBackColor = True
        XtraScrollableControl11.Controls.Add(chkBKickPleat)
        XtraScrollableControl11.Controls.Add(LabelControl92)
        XtraScrollableControl11.Controls.Add(LabelControl36)
        XtraScrollableControl11.Controls.Add(chkShoulderPlacket)
        XtraScrollableControl11.Controls.Add(chkCbBoxPleat)
        XtraScrollableControl11.Controls.Add(chkSFPleat)
        XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl11.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl11.Name = "XtraScrollableControl11"
        XtraScrollableControl11.Size = New System.Drawing.Size(180, 158)
        XtraScrollableControl11.TabIndex = 0
        chkBKickPleat.Enabled = False
        chkBKickPleat.Location = New System.Drawing.Point(13, 53)
        chkBKickPleat.Name = "chkBKickPleat"
        chkBKickPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBKickPleat.Properties.Appearance.Options.UseFont = True
        chkBKickPleat.Properties.Caption = "Back Vent"
        chkBKickPleat.Size = New System.Drawing.Size(161, 20)
        chkBKickPleat.TabIndex = 53
        LabelControl92.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl92.Appearance.Options.UseBackColor = True
        LabelControl92.Appearance.Options.UseFont = True
        LabelControl92.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl92.Location = New System.Drawing.Point(12, 40)
        LabelControl92.Name = "LabelControl92"
        LabelControl92.Size = New System.Drawing.Size(149, 2)
        LabelControl92.TabIndex = 20
        LabelControl36.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl36.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl36.Appearance.Options.UseBackColor = True
        LabelControl36.Appearance.Options.UseFont = True
        LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl36.Location = New System.Drawing.Point(13, 107)
        LabelControl36.Name = "LabelControl36"
        LabelControl36.Size = New System.Drawing.Size(149, 2)
        LabelControl36.TabIndex = 20
        chkShoulderPlacket.Location = New System.Drawing.Point(13, 123)
        chkShoulderPlacket.Name = "chkShoulderPlacket"
        chkShoulderPlacket.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkShoulderPlacket.Properties.Appearance.Options.UseFont = True
        chkShoulderPlacket.Properties.Caption = "Shoulder Placket"
        chkShoulderPlacket.Size = New System.Drawing.Size(161, 20)
        chkShoulderPlacket.TabIndex = 19
        chkCbBoxPleat.Location = New System.Drawing.Point(13, 7)
        chkCbBoxPleat.Name = "chkCbBoxPleat"
        chkCbBoxPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkCbBoxPleat.Properties.Appearance.Options.UseFont = True
        chkCbBoxPleat.Properties.Caption = "Center Back Pleat"
        chkCbBoxPleat.Size = New System.Drawing.Size(161, 20)
        chkCbBoxPleat.TabIndex = 1
        chkSFPleat.Location = New System.Drawing.Point(13, 80)
        chkSFPleat.Name = "chkSFPleat"
        chkSFPleat.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSFPleat.Properties.Appearance.Options.UseFont = True
        chkSFPleat.Properties.Caption = "Side Vent"
        chkSFPleat.Size = New System.Drawing.Size(161, 20)
        chkSFPleat.TabIndex = 0
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(GroupControl25)
        tabSettings.Controls.Add(GroupControl8)
        tabSettings.Controls.Add(GroupControl27)
        tabSettings.Controls.Add(GroupControl47)
        tabSettings.Controls.Add(GroupControl44)
        tabSettings.Controls.Add(GroupControl43)
        tabSettings.Controls.Add(GroupControl45)
        tabSettings.Controls.Add(GroupControl46)
        tabSettings.Controls.Add(GroupControl42)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New System.Drawing.Size(887, 706)
        tabSettings.Text = "Settings"
        GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        GroupControl25.Appearance.Options.UseBackColor = True
        GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl25.AppearanceCaption.Options.UseFont = True
        GroupControl25.Controls.Add(XtraScrollableControl49)
        GroupControl25.Location = New System.Drawing.Point(488, 138)
        GroupControl25.Name = "GroupControl25"
        GroupControl25.Size = New System.Drawing.Size(253, 142)
        GroupControl25.TabIndex = 152
        GroupControl25.Text = "Neckline Shape"
        XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl49.Appearance.Options.UseBackColor = True
        XtraScrollableControl49.Controls.Add(seBNeckLeftRight)
        XtraScrollableControl49.Controls.Add(seFNeckLeftRight)
        XtraScrollableControl49.Controls.Add(LabelControl94)
        XtraScrollableControl49.Controls.Add(btnBNeckReset)
        XtraScrollableControl49.Controls.Add(btnFNeckReset)
        XtraScrollableControl49.Controls.Add(LabelControl33)
        XtraScrollableControl49.Controls.Add(LabelControl123)
        XtraScrollableControl49.Controls.Add(LabelControl124)
        XtraScrollableControl49.Controls.Add(seBNeckUpDown)
        XtraScrollableControl49.Controls.Add(seFNeckUpDown)
        XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl49.Name = "XtraScrollableControl49"
        XtraScrollableControl49.Size = New System.Drawing.Size(249, 117)
        XtraScrollableControl49.TabIndex = 0
        seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckLeftRight.Location = New System.Drawing.Point(146, 67)
        seBNeckLeftRight.Name = "seBNeckLeftRight"
        seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        seBNeckLeftRight.TabIndex = 132
        seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckLeftRight.Location = New System.Drawing.Point(146, 39)
        seFNeckLeftRight.Name = "seFNeckLeftRight"
        seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFNeckLeftRight.Size = New System.Drawing.Size(65, 22)
        seFNeckLeftRight.TabIndex = 132
        LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl94.Appearance.Options.UseFont = True
        LabelControl94.Location = New System.Drawing.Point(144, 11)
        LabelControl94.Name = "LabelControl94"
        LabelControl94.Size = New System.Drawing.Size(65, 16)
        LabelControl94.TabIndex = 31
        LabelControl94.Text = "Left/Right"
        btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBNeckReset.Appearance.Options.UseBackColor = True
        btnBNeckReset.Appearance.Options.UseFont = True
        btnBNeckReset.AutoSize = True
        btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        btnBNeckReset.Location = New System.Drawing.Point(214, 65)
        btnBNeckReset.Name = "btnBNeckReset"
        btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        btnBNeckReset.TabIndex = 47
        btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFNeckReset.Appearance.Options.UseBackColor = True
        btnFNeckReset.Appearance.Options.UseFont = True
        btnFNeckReset.AutoSize = True
        btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        btnFNeckReset.Location = New System.Drawing.Point(214, 37)
        btnFNeckReset.Name = "btnFNeckReset"
        btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        btnFNeckReset.TabIndex = 47
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.Location = New System.Drawing.Point(63, 9)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(59, 16)
        LabelControl33.TabIndex = 31
        LabelControl33.Text = "Up/Down"
        LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl123.Appearance.Options.UseFont = True
        LabelControl123.Location = New System.Drawing.Point(13, 41)
        LabelControl123.Name = "LabelControl123"
        LabelControl123.Size = New System.Drawing.Size(41, 16)
        LabelControl123.TabIndex = 31
        LabelControl123.Text = "Front:"
        LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl124.Appearance.Options.UseFont = True
        LabelControl124.Location = New System.Drawing.Point(13, 66)
        LabelControl124.Name = "LabelControl124"
        LabelControl124.Size = New System.Drawing.Size(37, 16)
        LabelControl124.TabIndex = 30
        LabelControl124.Text = "Back:"
        seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBNeckUpDown.Location = New System.Drawing.Point(68, 65)
        seBNeckUpDown.Name = "seBNeckUpDown"
        seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seBNeckUpDown.TabIndex = 132
        seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFNeckUpDown.Location = New System.Drawing.Point(68, 37)
        seFNeckUpDown.Name = "seFNeckUpDown"
        seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckUpDown.Size = New System.Drawing.Size(55, 22)
        seFNeckUpDown.TabIndex = 132
        GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        GroupControl8.Appearance.Options.UseBackColor = True
        GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl8.AppearanceCaption.Options.UseFont = True
        GroupControl8.Controls.Add(XtraScrollableControl7)
        GroupControl8.Location = New System.Drawing.Point(488, 6)
        GroupControl8.Name = "GroupControl8"
        GroupControl8.Size = New System.Drawing.Size(253, 122)
        GroupControl8.TabIndex = 151
        GroupControl8.Text = "Armhole Shape"
        XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl7.Appearance.Options.UseBackColor = True
        XtraScrollableControl7.Controls.Add(seBArmLeftRight)
        XtraScrollableControl7.Controls.Add(seFArmLeftRight)
        XtraScrollableControl7.Controls.Add(LabelControl37)
        XtraScrollableControl7.Controls.Add(btnBArmReset)
        XtraScrollableControl7.Controls.Add(btnFArmReset)
        XtraScrollableControl7.Controls.Add(LabelControl91)
        XtraScrollableControl7.Controls.Add(LabelControl42)
        XtraScrollableControl7.Controls.Add(LabelControl44)
        XtraScrollableControl7.Controls.Add(seBArmUpDown)
        XtraScrollableControl7.Controls.Add(seFArmUpDown)
        XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl7.Name = "XtraScrollableControl7"
        XtraScrollableControl7.Size = New System.Drawing.Size(249, 97)
        XtraScrollableControl7.TabIndex = 0
        seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmLeftRight.Location = New System.Drawing.Point(146, 64)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seBArmLeftRight.TabIndex = 132
        seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmLeftRight.Location = New System.Drawing.Point(146, 36)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFArmLeftRight.Size = New System.Drawing.Size(65, 22)
        seFArmLeftRight.TabIndex = 132
        LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl37.Appearance.Options.UseFont = True
        LabelControl37.Location = New System.Drawing.Point(149, 9)
        LabelControl37.Name = "LabelControl37"
        LabelControl37.Size = New System.Drawing.Size(65, 16)
        LabelControl37.TabIndex = 31
        LabelControl37.Text = "Left/Right"
        btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnBArmReset.Appearance.Options.UseBackColor = True
        btnBArmReset.Appearance.Options.UseFont = True
        btnBArmReset.AutoSize = True
        btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnBArmReset.Location = New System.Drawing.Point(214, 62)
        btnBArmReset.Name = "btnBArmReset"
        btnBArmReset.Size = New System.Drawing.Size(24, 22)
        btnBArmReset.TabIndex = 47
        btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFArmReset.Appearance.Options.UseBackColor = True
        btnFArmReset.Appearance.Options.UseFont = True
        btnFArmReset.AutoSize = True
        btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        btnFArmReset.Location = New System.Drawing.Point(214, 34)
        btnFArmReset.Name = "btnFArmReset"
        btnFArmReset.Size = New System.Drawing.Size(24, 22)
        btnFArmReset.TabIndex = 47
        LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl91.Appearance.Options.UseFont = True
        LabelControl91.Location = New System.Drawing.Point(63, 9)
        LabelControl91.Name = "LabelControl91"
        LabelControl91.Size = New System.Drawing.Size(59, 16)
        LabelControl91.TabIndex = 31
        LabelControl91.Text = "Up/Down"
        LabelControl42.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl42.Appearance.Options.UseFont = True
        LabelControl42.Location = New System.Drawing.Point(13, 39)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(41, 16)
        LabelControl42.TabIndex = 31
        LabelControl42.Text = "Front:"
        LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl44.Appearance.Options.UseFont = True
        LabelControl44.Location = New System.Drawing.Point(13, 64)
        LabelControl44.Name = "LabelControl44"
        LabelControl44.Size = New System.Drawing.Size(37, 16)
        LabelControl44.TabIndex = 30
        LabelControl44.Text = "Back:"
        seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seBArmUpDown.Location = New System.Drawing.Point(68, 64)
        seBArmUpDown.Name = "seBArmUpDown"
        seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seBArmUpDown.Properties.Appearance.Options.UseFont = True
        seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmUpDown.Size = New System.Drawing.Size(55, 22)
        seBArmUpDown.TabIndex = 132
        seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        seFArmUpDown.Location = New System.Drawing.Point(68, 36)
        seFArmUpDown.Name = "seFArmUpDown"
        seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        seFArmUpDown.Properties.Appearance.Options.UseFont = True
    End Sub
End Class
