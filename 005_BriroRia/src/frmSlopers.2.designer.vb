Partial Class frmSlopers
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmSlopers))
        Dim SlideFadeTransition5 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        tabAll.Size = New Size(715, 750)
        tabAll.TabIndex = 20
        tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabStyle, tabSettings})
        tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        tabAll.Transition.TransitionType = SlideFadeTransition5
        tabStyle.AutoScroll = True
        tabStyle.Controls.Add(GroupControl22)
        tabStyle.Controls.Add(GroupControl17)
        tabStyle.Controls.Add(GroupControl16)
        tabStyle.Controls.Add(grpBCrotch)
        tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), Image)
        tabStyle.Name = "tabStyle"
        tabStyle.Size = New Size(713, 706)
        tabStyle.Text = "Style"
        GroupControl22.Appearance.Font = New Font("Verdana", 10.0!)
        GroupControl22.Appearance.Options.UseFont = True
        GroupControl22.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl22.AppearanceCaption.Options.UseFont = True
        GroupControl22.Controls.Add(lstMainStyles)
        GroupControl22.Location = New Point(22, 18)
        GroupControl22.Name = "GroupControl22"
        GroupControl22.Size = New Size(141, 117)
        GroupControl22.TabIndex = 364
        GroupControl22.Text = "Style"
        lstMainStyles.Appearance.BackColor = Color.White
        lstMainStyles.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lstMainStyles.Appearance.Options.UseBackColor = True
        lstMainStyles.Appearance.Options.UseFont = True
        lstMainStyles.AppearanceHighlight.BackColor = Color.Transparent
        lstMainStyles.AppearanceHighlight.Font = New Font("Verdana", 10.0!)
        lstMainStyles.AppearanceHighlight.Options.UseBackColor = True
        lstMainStyles.AppearanceHighlight.Options.UseFont = True
        lstMainStyles.AppearanceSelected.BackColor = Color.Transparent
        lstMainStyles.AppearanceSelected.Font = New Font("Verdana", 10.0!)
        lstMainStyles.AppearanceSelected.Options.UseBackColor = True
        lstMainStyles.AppearanceSelected.Options.UseFont = True
        lstMainStyles.Dock = DockStyle.Fill
        lstMainStyles.ImageList = imgStyles
        lstMainStyles.Location = New Point(2, 23)
        lstMainStyles.Name = "lstMainStyles"
        lstMainStyles.Size = New Size(137, 92)
        lstMainStyles.TabIndex = 361
        imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), ImageListStreamer)
        imgStyles.TransparentColor = Color.Transparent
        imgStyles.Images.SetKeyName(0, "b1.png")
        imgStyles.Images.SetKeyName(1, "b2.png")
        imgStyles.Images.SetKeyName(2, "b3.png")
        imgStyles.Images.SetKeyName(3, "b4.png")
        imgStyles.Images.SetKeyName(4, "b5.png")
        imgStyles.Images.SetKeyName(5, "b6.png")
        imgStyles.Images.SetKeyName(6, "b7.png")
        imgStyles.Images.SetKeyName(7, "b8.png")
        imgStyles.Images.SetKeyName(8, "b9.png")
        imgStyles.Images.SetKeyName(9, "b10.png")
        GroupControl17.Appearance.BackColor = Color.White
        GroupControl17.Appearance.Options.UseBackColor = True
        GroupControl17.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl17.AppearanceCaption.Options.UseFont = True
        GroupControl17.Controls.Add(XtraScrollableControl16)
        GroupControl17.Location = New Point(183, 141)
        GroupControl17.Name = "GroupControl17"
        GroupControl17.Size = New Size(161, 118)
        GroupControl17.TabIndex = 11
        GroupControl17.Text = "Back Waist Darts"
        XtraScrollableControl16.Appearance.BackColor = Color.White
        XtraScrollableControl16.Appearance.Options.UseBackColor = True
        XtraScrollableControl16.Controls.Add(optBWaistDarts3)
        XtraScrollableControl16.Controls.Add(optBWaistDarts2)
        XtraScrollableControl16.Controls.Add(optBWaistDarts1)
        XtraScrollableControl16.Dock = DockStyle.Fill
        XtraScrollableControl16.Location = New Point(2, 23)
        XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl16.Name = "XtraScrollableControl16"
        XtraScrollableControl16.Size = New Size(157, 93)
        XtraScrollableControl16.TabIndex = 0
        optBWaistDarts3.Enabled = False
        optBWaistDarts3.Location = New Point(14, 61)
        optBWaistDarts3.Name = "optBWaistDarts3"
        optBWaistDarts3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts3.Properties.Appearance.Options.UseFont = True
        optBWaistDarts3.Properties.Caption = "3 Darts"
        optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts3.Properties.RadioGroupIndex = 1
        optBWaistDarts3.Size = New Size(87, 20)
        optBWaistDarts3.TabIndex = 2
        optBWaistDarts3.TabStop = False
        optBWaistDarts3.Tag = "3"
        optBWaistDarts2.Enabled = False
        optBWaistDarts2.Location = New Point(14, 36)
        optBWaistDarts2.Name = "optBWaistDarts2"
        optBWaistDarts2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts2.Properties.Appearance.Options.UseFont = True
        optBWaistDarts2.Properties.Caption = "2 Darts"
        optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts2.Properties.RadioGroupIndex = 1
        optBWaistDarts2.Size = New Size(87, 20)
        optBWaistDarts2.TabIndex = 1
        optBWaistDarts2.TabStop = False
        optBWaistDarts2.Tag = "2"
        optBWaistDarts1.EditValue = True
        optBWaistDarts1.Enabled = False
        optBWaistDarts1.Location = New Point(14, 10)
        optBWaistDarts1.Name = "optBWaistDarts1"
        optBWaistDarts1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts1.Properties.Appearance.Options.UseFont = True
        optBWaistDarts1.Properties.Caption = "1 Dart"
        optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts1.Properties.RadioGroupIndex = 1
        optBWaistDarts1.Size = New Size(87, 20)
        optBWaistDarts1.TabIndex = 0
        optBWaistDarts1.Tag = "1"
        GroupControl16.Appearance.BackColor = Color.White
        GroupControl16.Appearance.Options.UseBackColor = True
        GroupControl16.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl16.AppearanceCaption.Options.UseFont = True
        GroupControl16.Controls.Add(XtraScrollableControl15)
        GroupControl16.Location = New Point(183, 18)
        GroupControl16.Name = "GroupControl16"
        GroupControl16.Size = New Size(161, 117)
        GroupControl16.TabIndex = 10
        GroupControl16.Text = "Front Waist Darts"
        XtraScrollableControl15.Appearance.BackColor = Color.White
        XtraScrollableControl15.Appearance.Options.UseBackColor = True
        XtraScrollableControl15.Controls.Add(optFWaistDarts3)
        XtraScrollableControl15.Controls.Add(optFWaistDarts2)
        XtraScrollableControl15.Controls.Add(optFWaistDarts1)
        XtraScrollableControl15.Dock = DockStyle.Fill
        XtraScrollableControl15.Location = New Point(2, 23)
        XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl15.Name = "XtraScrollableControl15"
        XtraScrollableControl15.Size = New Size(157, 92)
        XtraScrollableControl15.TabIndex = 0
        optFWaistDarts3.Enabled = False
        optFWaistDarts3.Location = New Point(14, 60)
        optFWaistDarts3.Name = "optFWaistDarts3"
        optFWaistDarts3.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts3.Properties.Appearance.Options.UseFont = True
        optFWaistDarts3.Properties.Caption = "3 Darts"
        optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts3.Properties.RadioGroupIndex = 1
        optFWaistDarts3.Size = New Size(87, 20)
        optFWaistDarts3.TabIndex = 2
        optFWaistDarts3.TabStop = False
        optFWaistDarts3.Tag = "3"
        optFWaistDarts2.Enabled = False
        optFWaistDarts2.Location = New Point(14, 35)
        optFWaistDarts2.Name = "optFWaistDarts2"
        optFWaistDarts2.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts2.Properties.Appearance.Options.UseFont = True
        optFWaistDarts2.Properties.Caption = "2 Darts"
        optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts2.Properties.RadioGroupIndex = 1
        optFWaistDarts2.Size = New Size(87, 20)
        optFWaistDarts2.TabIndex = 1
        optFWaistDarts2.TabStop = False
        optFWaistDarts2.Tag = "2"
        optFWaistDarts1.EditValue = True
        optFWaistDarts1.Enabled = False
        optFWaistDarts1.Location = New Point(14, 9)
        optFWaistDarts1.Name = "optFWaistDarts1"
        optFWaistDarts1.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts1.Properties.Appearance.Options.UseFont = True
        optFWaistDarts1.Properties.Caption = "1 Dart"
        optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts1.Properties.RadioGroupIndex = 1
        optFWaistDarts1.Size = New Size(87, 20)
        optFWaistDarts1.TabIndex = 0
        optFWaistDarts1.Tag = "1"
        grpBCrotch.Appearance.BackColor = Color.White
        grpBCrotch.Appearance.Options.UseBackColor = True
        grpBCrotch.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        grpBCrotch.AppearanceCaption.Options.UseFont = True
        grpBCrotch.Controls.Add(XtraScrollableControl6)
        grpBCrotch.Location = New Point(22, 141)
        grpBCrotch.Name = "grpBCrotch"
        grpBCrotch.Size = New Size(141, 67)
        grpBCrotch.TabIndex = 3
        grpBCrotch.Text = "Back Crotch"
        XtraScrollableControl6.Appearance.BackColor = Color.White
        XtraScrollableControl6.Appearance.Options.UseBackColor = True
        XtraScrollableControl6.Controls.Add(chkWildCut)
        XtraScrollableControl6.Dock = DockStyle.Fill
        XtraScrollableControl6.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl6.Location = New Point(2, 23)
        XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl6.Name = "XtraScrollableControl6"
        XtraScrollableControl6.Size = New Size(137, 42)
        XtraScrollableControl6.TabIndex = 0
        chkWildCut.Enabled = False
        chkWildCut.Location = New Point(14, 10)
        chkWildCut.Name = "chkWildCut"
        chkWildCut.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkWildCut.Properties.Appearance.Options.UseFont = True
        chkWildCut.Properties.Caption = "Wild Cut"
        chkWildCut.Size = New Size(108, 20)
        chkWildCut.TabIndex = 5
        tabSettings.AutoScroll = True
        tabSettings.Controls.Add(picBack)
        tabSettings.Controls.Add(picFront)
        tabSettings.Controls.Add(picStylePicFront)
        tabSettings.Controls.Add(picStylePicBack)
        tabSettings.Controls.Add(GroupControl25)
        tabSettings.Controls.Add(GroupControl24)
        tabSettings.Controls.Add(GroupControl1)
        tabSettings.Controls.Add(cmbShoulderPoint)
        tabSettings.Controls.Add(GroupControl3)
        tabSettings.Controls.Add(GroupControl42)
        tabSettings.Controls.Add(GroupControl37)
        tabSettings.Controls.Add(GroupControl36)
        tabSettings.Controls.Add(GroupControl2)
        tabSettings.Controls.Add(GroupControl44)
        tabSettings.Controls.Add(GroupControl43)
        tabSettings.Controls.Add(GroupControl45)
        tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), Image)
        tabSettings.Name = "tabSettings"
        tabSettings.Size = New Size(713, 706)
        tabSettings.Text = "Settings"
        picBack.ImeMode = ImeMode.NoControl
        picBack.Location = New Point(214, 616)
        picBack.Name = "picBack"
        picBack.Size = New Size(42, 29)
        picBack.SizeMode = PictureBoxSizeMode.Zoom
        picBack.TabIndex = 142
        picBack.TabStop = False
        picBack.Visible = False
        picFront.ImeMode = ImeMode.NoControl
        picFront.Location = New Point(156, 616)
        picFront.Name = "picFront"
        picFront.Size = New Size(42, 29)
        picFront.SizeMode = PictureBoxSizeMode.Zoom
        picFront.TabIndex = 141
        picFront.TabStop = False
        picFront.Visible = False
        picStylePicFront.Location = New Point(47, 616)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New Size(42, 29)
        picStylePicFront.TabIndex = 139
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        picStylePicBack.Location = New Point(97, 616)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New Size(42, 29)
        picStylePicBack.TabIndex = 140
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        GroupControl25.Appearance.BackColor = Color.White
        GroupControl25.Appearance.Options.UseBackColor = True
        GroupControl25.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl25.AppearanceCaption.Options.UseFont = True
        GroupControl25.Controls.Add(XtraScrollableControl4)
        GroupControl25.Location = New Point(286, 536)
        GroupControl25.Name = "GroupControl25"
        GroupControl25.Size = New Size(209, 120)
        GroupControl25.TabIndex = 138
        GroupControl25.Text = "Neckline Shape"
        GroupControl25.Visible = False
        XtraScrollableControl4.Appearance.BackColor = Color.White
        XtraScrollableControl4.Appearance.Options.UseBackColor = True
        XtraScrollableControl4.Controls.Add(seBNeckLeftRight)
        XtraScrollableControl4.Controls.Add(seFNeckLeftRight)
        XtraScrollableControl4.Controls.Add(LabelControl94)
        XtraScrollableControl4.Controls.Add(btnBNeckReset)
        XtraScrollableControl4.Controls.Add(btnFNeckReset)
        XtraScrollableControl4.Controls.Add(LabelControl108)
        XtraScrollableControl4.Controls.Add(LabelControl123)
        XtraScrollableControl4.Controls.Add(LabelControl124)
        XtraScrollableControl4.Controls.Add(seBNeckUpDown)
        XtraScrollableControl4.Controls.Add(seFNeckUpDown)
        XtraScrollableControl4.Dock = DockStyle.Fill
        XtraScrollableControl4.Location = New Point(2, 23)
        XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl4.Name = "XtraScrollableControl4"
        XtraScrollableControl4.Size = New Size(205, 95)
        XtraScrollableControl4.TabIndex = 0
        seBNeckLeftRight.EditValue = New Decimal(0)
        seBNeckLeftRight.Location = New Point(109, 59)
        seBNeckLeftRight.Name = "seBNeckLeftRight"
        seBNeckLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBNeckLeftRight.Size = New Size(65, 22)
        seBNeckLeftRight.TabIndex = 132
        seFNeckLeftRight.EditValue = New Decimal(0)
        seFNeckLeftRight.Location = New Point(109, 31)
        seFNeckLeftRight.Name = "seFNeckLeftRight"
        seFNeckLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFNeckLeftRight.Size = New Size(65, 22)
        seFNeckLeftRight.TabIndex = 132
        LabelControl94.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl94.Appearance.Options.UseFont = True
        LabelControl94.Location = New Point(112, 11)
        LabelControl94.Name = "LabelControl94"
        LabelControl94.Size = New Size(65, 16)
        LabelControl94.TabIndex = 31
        LabelControl94.Text = "Left/Right"
        btnBNeckReset.Appearance.BackColor = Color.Transparent
        btnBNeckReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnBNeckReset.Appearance.Options.UseBackColor = True
        btnBNeckReset.Appearance.Options.UseFont = True
        btnBNeckReset.AutoSize = True
        btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), Image)
        btnBNeckReset.Location = New Point(177, 57)
        btnBNeckReset.Name = "btnBNeckReset"
        btnBNeckReset.Size = New Size(24, 22)
        btnBNeckReset.TabIndex = 47
        btnFNeckReset.Appearance.BackColor = Color.Transparent
        btnFNeckReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnFNeckReset.Appearance.Options.UseBackColor = True
        btnFNeckReset.Appearance.Options.UseFont = True
        btnFNeckReset.AutoSize = True
        btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), Image)
        btnFNeckReset.Location = New Point(177, 29)
        btnFNeckReset.Name = "btnFNeckReset"
        btnFNeckReset.Size = New Size(24, 22)
        btnFNeckReset.TabIndex = 47
        LabelControl108.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl108.Appearance.Options.UseFont = True
        LabelControl108.Location = New Point(48, 11)
        LabelControl108.Name = "LabelControl108"
        LabelControl108.Size = New Size(59, 16)
        LabelControl108.TabIndex = 31
        LabelControl108.Text = "Up/Down"
        LabelControl123.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl123.Appearance.Options.UseFont = True
        LabelControl123.Location = New Point(7, 36)
        LabelControl123.Name = "LabelControl123"
        LabelControl123.Size = New Size(41, 16)
        LabelControl123.TabIndex = 31
        LabelControl123.Text = "Front:"
        LabelControl124.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl124.Appearance.Options.UseFont = True
        LabelControl124.Location = New Point(7, 61)
        LabelControl124.Name = "LabelControl124"
        LabelControl124.Size = New Size(37, 16)
        LabelControl124.TabIndex = 30
        LabelControl124.Text = "Back:"
        seBNeckUpDown.EditValue = New Decimal(0)
        seBNeckUpDown.Location = New Point(48, 59)
        seBNeckUpDown.Name = "seBNeckUpDown"
        seBNeckUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBNeckUpDown.Size = New Size(55, 22)
        seBNeckUpDown.TabIndex = 132
        seFNeckUpDown.EditValue = New Decimal(0)
        seFNeckUpDown.Location = New Point(48, 31)
        seFNeckUpDown.Name = "seFNeckUpDown"
        seFNeckUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFNeckUpDown.Size = New Size(55, 22)
        seFNeckUpDown.TabIndex = 132
        GroupControl24.Appearance.BackColor = Color.White
        GroupControl24.Appearance.Options.UseBackColor = True
        GroupControl24.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl24.AppearanceCaption.Options.UseFont = True
        GroupControl24.Controls.Add(XtraScrollableControl24)
        GroupControl24.Location = New Point(470, 367)
        GroupControl24.Name = "GroupControl24"
        GroupControl24.Size = New Size(224, 120)
        GroupControl24.TabIndex = 137
        GroupControl24.Text = "Crotch Shape"
        XtraScrollableControl24.Appearance.BackColor = Color.White
        XtraScrollableControl24.Appearance.Options.UseBackColor = True
        XtraScrollableControl24.Controls.Add(seBPantLeftRight)
        XtraScrollableControl24.Controls.Add(seFPantLeftRight)
        XtraScrollableControl24.Controls.Add(LabelControl12)
        XtraScrollableControl24.Controls.Add(btnBPantReset)
        XtraScrollableControl24.Controls.Add(btnFPantReset)
        XtraScrollableControl24.Controls.Add(LabelControl13)
        XtraScrollableControl24.Controls.Add(LabelControl14)
        XtraScrollableControl24.Controls.Add(LabelControl15)
        XtraScrollableControl24.Controls.Add(seBPantUpDown)
        XtraScrollableControl24.Controls.Add(seFPantUpDown)
        XtraScrollableControl24.Dock = DockStyle.Fill
        XtraScrollableControl24.Location = New Point(2, 23)
        XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl24.Name = "XtraScrollableControl24"
        XtraScrollableControl24.Size = New Size(220, 95)
        XtraScrollableControl24.TabIndex = 0
        seBPantLeftRight.EditValue = New Decimal(0)
        seBPantLeftRight.Location = New Point(119, 59)
        seBPantLeftRight.Name = "seBPantLeftRight"
        seBPantLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBPantLeftRight.Properties.Appearance.Options.UseFont = True
        seBPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBPantLeftRight.Size = New Size(65, 22)
        seBPantLeftRight.TabIndex = 132
        seFPantLeftRight.EditValue = New Decimal(0)
        seFPantLeftRight.Location = New Point(119, 31)
        seFPantLeftRight.Name = "seFPantLeftRight"
        seFPantLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFPantLeftRight.Properties.Appearance.Options.UseFont = True
        seFPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFPantLeftRight.Size = New Size(65, 22)
        seFPantLeftRight.TabIndex = 132
        LabelControl12.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.Location = New Point(122, 11)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New Size(65, 16)
        LabelControl12.TabIndex = 31
        LabelControl12.Text = "Left/Right"
        btnBPantReset.Appearance.BackColor = Color.Transparent
        btnBPantReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnBPantReset.Appearance.Options.UseBackColor = True
        btnBPantReset.Appearance.Options.UseFont = True
        btnBPantReset.AutoSize = True
        btnBPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBPantReset.ImageOptions.Image = CType(resources.GetObject("btnBPantReset.ImageOptions.Image"), Image)
        btnBPantReset.Location = New Point(187, 57)
        btnBPantReset.Name = "btnBPantReset"
        btnBPantReset.Size = New Size(24, 22)
        btnBPantReset.TabIndex = 47
        btnFPantReset.Appearance.BackColor = Color.Transparent
        btnFPantReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnFPantReset.Appearance.Options.UseBackColor = True
        btnFPantReset.Appearance.Options.UseFont = True
        btnFPantReset.AutoSize = True
        btnFPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFPantReset.ImageOptions.Image = CType(resources.GetObject("btnFPantReset.ImageOptions.Image"), Image)
        btnFPantReset.Location = New Point(187, 29)
        btnFPantReset.Name = "btnFPantReset"
        btnFPantReset.Size = New Size(24, 22)
        btnFPantReset.TabIndex = 47
        LabelControl13.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl13.Appearance.Options.UseFont = True
        LabelControl13.Location = New Point(58, 11)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New Size(59, 16)
        LabelControl13.TabIndex = 31
        LabelControl13.Text = "Up/Down"
        LabelControl14.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl14.Appearance.Options.UseFont = True
        LabelControl14.Location = New Point(11, 36)
        LabelControl14.Name = "LabelControl14"
        LabelControl14.Size = New Size(41, 16)
        LabelControl14.TabIndex = 31
        LabelControl14.Text = "Front:"
        LabelControl15.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl15.Appearance.Options.UseFont = True
        LabelControl15.Location = New Point(11, 61)
        LabelControl15.Name = "LabelControl15"
        LabelControl15.Size = New Size(37, 16)
        LabelControl15.TabIndex = 30
        LabelControl15.Text = "Back:"
        seBPantUpDown.EditValue = New Decimal(0)
        seBPantUpDown.Location = New Point(58, 59)
        seBPantUpDown.Name = "seBPantUpDown"
        seBPantUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBPantUpDown.Properties.Appearance.Options.UseFont = True
        seBPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBPantUpDown.Size = New Size(55, 22)
        seBPantUpDown.TabIndex = 132
        seFPantUpDown.EditValue = New Decimal(0)
        seFPantUpDown.Location = New Point(58, 31)
        seFPantUpDown.Name = "seFPantUpDown"
        seFPantUpDown.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFPantUpDown.Properties.Appearance.Options.UseFont = True
        seFPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFPantUpDown.Size = New Size(55, 22)
        seFPantUpDown.TabIndex = 132
        GroupControl1.Appearance.BackColor = Color.White
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.AppearanceCaption.Font = New Font("Verdana", 10.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(XtraScrollableControl48)
        GroupControl1.Location = New Point(470, 214)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New Size(224, 120)
        GroupControl1.TabIndex = 136
        GroupControl1.Text = "Armhole Shape"
        XtraScrollableControl48.Appearance.BackColor = Color.White
        XtraScrollableControl48.Appearance.Options.UseBackColor = True
        XtraScrollableControl48.Controls.Add(seBArmLeftRight)
        XtraScrollableControl48.Controls.Add(seFArmLeftRight)
        XtraScrollableControl48.Controls.Add(LabelControl7)
        XtraScrollableControl48.Controls.Add(btnBArmReset)
        XtraScrollableControl48.Controls.Add(btnFArmReset)
        XtraScrollableControl48.Controls.Add(LabelControl91)
        XtraScrollableControl48.Controls.Add(LabelControl92)
        XtraScrollableControl48.Controls.Add(LabelControl93)
        XtraScrollableControl48.Controls.Add(seBArmUpDown)
        XtraScrollableControl48.Controls.Add(seFArmUpDown)
        XtraScrollableControl48.Dock = DockStyle.Fill
        XtraScrollableControl48.Location = New Point(2, 23)
        XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl48.Name = "XtraScrollableControl48"
        XtraScrollableControl48.Size = New Size(220, 95)
        XtraScrollableControl48.TabIndex = 0
        seBArmLeftRight.EditValue = New Decimal(0)
        seBArmLeftRight.Location = New Point(121, 59)
        seBArmLeftRight.Name = "seBArmLeftRight"
        seBArmLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seBArmLeftRight.Size = New Size(65, 22)
        seBArmLeftRight.TabIndex = 132
        seFArmLeftRight.EditValue = New Decimal(0)
        seFArmLeftRight.Location = New Point(121, 31)
        seFArmLeftRight.Name = "seFArmLeftRight"
        seFArmLeftRight.Properties.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Horizontal
        seFArmLeftRight.Size = New Size(65, 22)
        seFArmLeftRight.TabIndex = 132
        LabelControl7.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl7.Appearance.Options.UseFont = True
        LabelControl7.Location = New Point(124, 11)
        LabelControl7.Name = "LabelControl7"
        LabelControl7.Size = New Size(65, 16)
        LabelControl7.TabIndex = 31
        LabelControl7.Text = "Left/Right"
        btnBArmReset.Appearance.BackColor = Color.Transparent
        btnBArmReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnBArmReset.Appearance.Options.UseBackColor = True
        btnBArmReset.Appearance.Options.UseFont = True
        btnBArmReset.AutoSize = True
        btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), Image)
        btnBArmReset.Location = New Point(189, 57)
        btnBArmReset.Name = "btnBArmReset"
        btnBArmReset.Size = New Size(24, 22)
        btnBArmReset.TabIndex = 47
        btnFArmReset.Appearance.BackColor = Color.Transparent
        btnFArmReset.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnFArmReset.Appearance.Options.UseBackColor = True
        btnFArmReset.Appearance.Options.UseFont = True
        btnFArmReset.AutoSize = True
        btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), Image)
        btnFArmReset.Location = New Point(189, 29)
        btnFArmReset.Name = "btnFArmReset"
        btnFArmReset.Size = New Size(24, 22)
        btnFArmReset.TabIndex = 47
        LabelControl91.Appearance.Font = New Font("Verdana", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        LabelControl91.Appearance.Options.UseFont = True
        LabelControl91.Location = New Point(60, 11)
        LabelControl91.Name = "LabelControl91"
        LabelControl91.Size = New Size(59, 16)
        LabelControl91.TabIndex = 31
        LabelControl91.Text = "Up/Down"
    End Sub

End Class
