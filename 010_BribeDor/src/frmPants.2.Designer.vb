Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        optBikiniStyle1.Size = New System.Drawing.Size(105, 20)
        optBikiniStyle1.TabIndex = 1
        optBikiniStyle1.Tag = "1"
        '
        'GroupControl14
        '
        GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        GroupControl14.Appearance.Options.UseBackColor = True
        GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl14.AppearanceCaption.Options.UseFont = True
        GroupControl14.Controls.Add(XtraScrollableControl10)
        GroupControl14.Location = New System.Drawing.Point(185, 376)
        GroupControl14.Name = "GroupControl14"
        GroupControl14.Size = New System.Drawing.Size(131, 120)
        GroupControl14.TabIndex = 45
        GroupControl14.Text = "Crotch Cut"
        '
        'XtraScrollableControl10
        '
        XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl10.Appearance.Options.UseBackColor = True
        XtraScrollableControl10.Controls.Add(optPantCut3)
        XtraScrollableControl10.Controls.Add(optPantCut2)
        XtraScrollableControl10.Controls.Add(optPantCut1)
        XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl10.Name = "XtraScrollableControl10"
        XtraScrollableControl10.Size = New System.Drawing.Size(127, 95)
        XtraScrollableControl10.TabIndex = 0
        '
        'optPantCut3
        '
        optPantCut3.Location = New System.Drawing.Point(10, 59)
        optPantCut3.Name = "optPantCut3"
        optPantCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut3.Properties.Appearance.Options.UseFont = True
        optPantCut3.Properties.Caption = "Jeans Cut"
        optPantCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut3.Properties.RadioGroupIndex = 1
        optPantCut3.Size = New System.Drawing.Size(105, 20)
        optPantCut3.TabIndex = 2
        optPantCut3.TabStop = False
        optPantCut3.Tag = "3"
        '
        'optPantCut2
        '
        optPantCut2.Location = New System.Drawing.Point(10, 31)
        optPantCut2.Name = "optPantCut2"
        optPantCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut2.Properties.Appearance.Options.UseFont = True
        optPantCut2.Properties.Caption = "Trouser Cut"
        optPantCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut2.Properties.RadioGroupIndex = 1
        optPantCut2.Size = New System.Drawing.Size(105, 20)
        optPantCut2.TabIndex = 1
        optPantCut2.TabStop = False
        optPantCut2.Tag = "2"
        '
        'optPantCut1
        '
        optPantCut1.EditValue = True
        optPantCut1.Location = New System.Drawing.Point(10, 3)
        optPantCut1.Name = "optPantCut1"
        optPantCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut1.Properties.Appearance.Options.UseFont = True
        optPantCut1.Properties.Caption = "Slack Cut"
        optPantCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut1.Properties.RadioGroupIndex = 1
        optPantCut1.Size = New System.Drawing.Size(105, 20)
        optPantCut1.TabIndex = 0
        optPantCut1.Tag = "1"
        '
        'GroupControl13
        '
        GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        GroupControl13.Appearance.Options.UseBackColor = True
        GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl13.AppearanceCaption.Options.UseFont = True
        GroupControl13.Controls.Add(XtraScrollableControl7)
        GroupControl13.Location = New System.Drawing.Point(475, 391)
        GroupControl13.Name = "GroupControl13"
        GroupControl13.Size = New System.Drawing.Size(131, 75)
        GroupControl13.TabIndex = 44
        GroupControl13.Text = "Belt Loops"
        '
        'XtraScrollableControl7
        '
        XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl7.Appearance.Options.UseBackColor = True
        XtraScrollableControl7.Controls.Add(chkBeltLoops)
        XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl7.Name = "XtraScrollableControl7"
        XtraScrollableControl7.Size = New System.Drawing.Size(127, 50)
        XtraScrollableControl7.TabIndex = 0
        '
        'chkBeltLoops
        '
        chkBeltLoops.Location = New System.Drawing.Point(10, 9)
        chkBeltLoops.Name = "chkBeltLoops"
        chkBeltLoops.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkBeltLoops.Properties.Appearance.Options.UseFont = True
        chkBeltLoops.Properties.Caption = "Belt Loops"
        chkBeltLoops.Size = New System.Drawing.Size(103, 20)
        chkBeltLoops.TabIndex = 5
        '
        'GroupControl12
        '
        GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        GroupControl12.Appearance.Options.UseBackColor = True
        GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl12.AppearanceCaption.Options.UseFont = True
        GroupControl12.Controls.Add(XtraScrollableControl59)
        GroupControl12.Location = New System.Drawing.Point(475, 10)
        GroupControl12.Name = "GroupControl12"
        GroupControl12.Size = New System.Drawing.Size(132, 173)
        GroupControl12.TabIndex = 41
        GroupControl12.Text = "Pant Length"
        '
        'XtraScrollableControl59
        '
        XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl59.Appearance.Options.UseBackColor = True
        XtraScrollableControl59.Controls.Add(optPantLength5)
        XtraScrollableControl59.Controls.Add(optPantLength4)
        XtraScrollableControl59.Controls.Add(optPantLength3)
        XtraScrollableControl59.Controls.Add(optPantLength2)
        XtraScrollableControl59.Controls.Add(optPantLength1)
        XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl59.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl59.Name = "XtraScrollableControl59"
        XtraScrollableControl59.Size = New System.Drawing.Size(128, 148)
        XtraScrollableControl59.TabIndex = 0
        '
        'optPantLength5
        '
        optPantLength5.EditValue = True
        optPantLength5.Location = New System.Drawing.Point(10, 106)
        optPantLength5.Name = "optPantLength5"
        optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength5.Properties.Appearance.Options.UseFont = True
        optPantLength5.Properties.Caption = "Pant"
        optPantLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength5.Properties.RadioGroupIndex = 1
        optPantLength5.Size = New System.Drawing.Size(105, 20)
        optPantLength5.TabIndex = 4
        optPantLength5.Tag = "5"
        '
        'optPantLength4
        '
        optPantLength4.Location = New System.Drawing.Point(10, 81)
        optPantLength4.Name = "optPantLength4"
        optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength4.Properties.Appearance.Options.UseFont = True
        optPantLength4.Properties.Caption = "Mid Calf"
        optPantLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength4.Properties.RadioGroupIndex = 1
        optPantLength4.Size = New System.Drawing.Size(105, 20)
        optPantLength4.TabIndex = 3
        optPantLength4.TabStop = False
        optPantLength4.Tag = "4"
        '
        'optPantLength3
        '
        optPantLength3.Location = New System.Drawing.Point(10, 56)
        optPantLength3.Name = "optPantLength3"
        optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength3.Properties.Appearance.Options.UseFont = True
        optPantLength3.Properties.Caption = "Knee"
        optPantLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength3.Properties.RadioGroupIndex = 1
        optPantLength3.Size = New System.Drawing.Size(105, 20)
        optPantLength3.TabIndex = 2
        optPantLength3.TabStop = False
        optPantLength3.Tag = "3"
        '
        'optPantLength2
        '
        optPantLength2.Location = New System.Drawing.Point(10, 31)
        optPantLength2.Name = "optPantLength2"
        optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength2.Properties.Appearance.Options.UseFont = True
        optPantLength2.Properties.Caption = "Bermuda"
        optPantLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength2.Properties.RadioGroupIndex = 1
        optPantLength2.Size = New System.Drawing.Size(105, 20)
        optPantLength2.TabIndex = 1
        optPantLength2.TabStop = False
        optPantLength2.Tag = "2"
        '
        'optPantLength1
        '
        optPantLength1.Location = New System.Drawing.Point(10, 6)
        optPantLength1.Name = "optPantLength1"
        optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength1.Properties.Appearance.Options.UseFont = True
        optPantLength1.Properties.Caption = "Shorts"
        optPantLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength1.Properties.RadioGroupIndex = 1
        optPantLength1.Size = New System.Drawing.Size(105, 20)
        optPantLength1.TabIndex = 0
        optPantLength1.TabStop = False
        optPantLength1.Tag = "1"
        '
        'GroupControl39
        '
        GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        GroupControl39.Appearance.Options.UseBackColor = True
        GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl39.AppearanceCaption.Options.UseFont = True
        GroupControl39.Controls.Add(XtraScrollableControl38)
        GroupControl39.Location = New System.Drawing.Point(622, 10)
        GroupControl39.Name = "GroupControl39"
        GroupControl39.Size = New System.Drawing.Size(148, 202)
        GroupControl39.TabIndex = 40
        GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl38.Appearance.Options.UseBackColor = True
        XtraScrollableControl38.Controls.Add(optHem5)
        XtraScrollableControl38.Controls.Add(optHem0)
        XtraScrollableControl38.Controls.Add(optHem4)
        XtraScrollableControl38.Controls.Add(optHem3)
        XtraScrollableControl38.Controls.Add(optHem2)
        XtraScrollableControl38.Controls.Add(optHem1)
        XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl38.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl38.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl38.Name = "XtraScrollableControl38"
        XtraScrollableControl38.Size = New System.Drawing.Size(144, 177)
        XtraScrollableControl38.TabIndex = 0
        '
        'optHem5
        '
        optHem5.Location = New System.Drawing.Point(10, 133)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Casing"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(105, 20)
        optHem5.TabIndex = 365
        optHem5.TabStop = False
        optHem5.Tag = "5"
        '
        'optHem0
        '
        optHem0.EditValue = True
        optHem0.Location = New System.Drawing.Point(10, 5)
        optHem0.Name = "optHem0"
        optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem0.Properties.Appearance.Options.UseFont = True
        optHem0.Properties.Caption = "None"
        optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem0.Properties.RadioGroupIndex = 1
        optHem0.Size = New System.Drawing.Size(105, 20)
        optHem0.TabIndex = 11
        optHem0.Tag = "0"
        '
        'optHem4
        '
        optHem4.Location = New System.Drawing.Point(10, 107)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Ribbing"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(105, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        '
        'optHem3
        '
        optHem3.Location = New System.Drawing.Point(10, 81)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Cuffs"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(105, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        '
        'optHem2
        '
        optHem2.Enabled = False
        optHem2.Location = New System.Drawing.Point(10, 55)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Band"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(105, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        '
        'optHem1
        '
        optHem1.Location = New System.Drawing.Point(10, 30)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Stirrups"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(105, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        '
        'grpBCrotch
        '
        grpBCrotch.Appearance.BackColor = System.Drawing.Color.White
        grpBCrotch.Appearance.Options.UseBackColor = True
        grpBCrotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpBCrotch.AppearanceCaption.Options.UseFont = True
        grpBCrotch.Controls.Add(XtraScrollableControl44)
        grpBCrotch.Location = New System.Drawing.Point(622, 369)
        grpBCrotch.Name = "grpBCrotch"
        grpBCrotch.Size = New System.Drawing.Size(148, 97)
        grpBCrotch.TabIndex = 37
        grpBCrotch.Text = "Crotch"
        '
        'XtraScrollableControl44
        '
        XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl44.Appearance.Options.UseBackColor = True
        XtraScrollableControl44.Controls.Add(chkPantGusset)
        XtraScrollableControl44.Controls.Add(chkWildCut)
        XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl44.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl44.Name = "XtraScrollableControl44"
        XtraScrollableControl44.Size = New System.Drawing.Size(144, 72)
        XtraScrollableControl44.TabIndex = 0
        '
        'chkPantGusset
        '
        chkPantGusset.Location = New System.Drawing.Point(10, 35)
        chkPantGusset.Name = "chkPantGusset"
        chkPantGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkPantGusset.Properties.Appearance.Options.UseFont = True
        chkPantGusset.Properties.Caption = "Crotch Gusset"
        chkPantGusset.Size = New System.Drawing.Size(119, 20)
        chkPantGusset.TabIndex = 20
        '
        'chkWildCut
        '
        chkWildCut.Location = New System.Drawing.Point(10, 10)
        chkWildCut.Name = "chkWildCut"
        chkWildCut.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkWildCut.Properties.Appearance.Options.UseFont = True
        chkWildCut.Properties.Caption = "Wild Cut"
        chkWildCut.Size = New System.Drawing.Size(105, 20)
        chkWildCut.TabIndex = 5
        '
        'GroupControl8
        '
        GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        GroupControl8.Appearance.Options.UseBackColor = True
        GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl8.AppearanceCaption.Options.UseFont = True
        GroupControl8.Controls.Add(XtraScrollableControl3)
        GroupControl8.Location = New System.Drawing.Point(185, 10)
        GroupControl8.Name = "GroupControl8"
        GroupControl8.Size = New System.Drawing.Size(131, 87)
        GroupControl8.TabIndex = 36
        GroupControl8.Text = "Dart Style"
        '
        'XtraScrollableControl3
        '
        XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl3.Appearance.Options.UseBackColor = True
        XtraScrollableControl3.Controls.Add(optLDarts2)
        XtraScrollableControl3.Controls.Add(optLDarts1)
        XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl3.Name = "XtraScrollableControl3"
        XtraScrollableControl3.Size = New System.Drawing.Size(127, 62)
        XtraScrollableControl3.TabIndex = 0
        '
        'optLDarts2
        '
        optLDarts2.Location = New System.Drawing.Point(10, 35)
        optLDarts2.Name = "optLDarts2"
        optLDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLDarts2.Properties.Appearance.Options.UseFont = True
        optLDarts2.Properties.Caption = "Trouser Pleats"
        optLDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLDarts2.Properties.RadioGroupIndex = 1
        optLDarts2.Size = New System.Drawing.Size(110, 20)
        optLDarts2.TabIndex = 2
        optLDarts2.TabStop = False
        optLDarts2.Tag = "2"
        '
        'optLDarts1
        '
        optLDarts1.EditValue = True
        optLDarts1.Location = New System.Drawing.Point(10, 8)
        optLDarts1.Name = "optLDarts1"
        optLDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLDarts1.Properties.Appearance.Options.UseFont = True
        optLDarts1.Properties.Caption = "Darts"
        optLDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLDarts1.Properties.RadioGroupIndex = 1
        optLDarts1.Size = New System.Drawing.Size(110, 20)
        optLDarts1.TabIndex = 1
        optLDarts1.Tag = "1"
        '
        'GroupControl6
        '
        GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        GroupControl6.Appearance.Options.UseBackColor = True
        GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl6.AppearanceCaption.Options.UseFont = True
        GroupControl6.Controls.Add(XtraScrollableControl51)
        GroupControl6.Location = New System.Drawing.Point(185, 258)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New System.Drawing.Size(131, 110)
        GroupControl6.TabIndex = 35
        GroupControl6.Text = "Back Darts"
        '
        'XtraScrollableControl51
        '
        XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl51.Appearance.Options.UseBackColor = True
        XtraScrollableControl51.Controls.Add(optBWaistDarts3)
        XtraScrollableControl51.Controls.Add(optBWaistDarts2)
        XtraScrollableControl51.Controls.Add(optBWaistDarts1)
        XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl51.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl51.Name = "XtraScrollableControl51"
        XtraScrollableControl51.Size = New System.Drawing.Size(127, 85)
        XtraScrollableControl51.TabIndex = 0
        '
        'optBWaistDarts3
        '
        optBWaistDarts3.Location = New System.Drawing.Point(10, 51)
        optBWaistDarts3.Name = "optBWaistDarts3"
        optBWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts3.Properties.Appearance.Options.UseFont = True
        optBWaistDarts3.Properties.Caption = "3 Darts"
        optBWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts3.Properties.RadioGroupIndex = 1
        optBWaistDarts3.Size = New System.Drawing.Size(105, 20)
        optBWaistDarts3.TabIndex = 2
        optBWaistDarts3.TabStop = False
        optBWaistDarts3.Tag = "3"
        '
        'optBWaistDarts2
        '
        optBWaistDarts2.Location = New System.Drawing.Point(10, 26)
        optBWaistDarts2.Name = "optBWaistDarts2"
        optBWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts2.Properties.Appearance.Options.UseFont = True
        optBWaistDarts2.Properties.Caption = "2 Darts"
        optBWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts2.Properties.RadioGroupIndex = 1
        optBWaistDarts2.Size = New System.Drawing.Size(105, 20)
        optBWaistDarts2.TabIndex = 1
        optBWaistDarts2.TabStop = False
        optBWaistDarts2.Tag = "2"
        '
        'optBWaistDarts1
        '
        optBWaistDarts1.EditValue = True
        optBWaistDarts1.Location = New System.Drawing.Point(10, 1)
        optBWaistDarts1.Name = "optBWaistDarts1"
        optBWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optBWaistDarts1.Properties.Appearance.Options.UseFont = True
        optBWaistDarts1.Properties.Caption = "1 Dart"
        optBWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBWaistDarts1.Properties.RadioGroupIndex = 1
        optBWaistDarts1.Size = New System.Drawing.Size(105, 20)
        optBWaistDarts1.TabIndex = 0
        optBWaistDarts1.Tag = "1"
        '
        'GroupControl7
        '
        GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        GroupControl7.Appearance.Options.UseBackColor = True
        GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl7.AppearanceCaption.Options.UseFont = True
        GroupControl7.Controls.Add(XtraScrollableControl52)
        GroupControl7.Location = New System.Drawing.Point(185, 111)
        GroupControl7.Name = "GroupControl7"
        GroupControl7.Size = New System.Drawing.Size(131, 140)
        GroupControl7.TabIndex = 34
        GroupControl7.Text = "Front Darts"
        '
        'XtraScrollableControl52
        '
        XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl52.Appearance.Options.UseBackColor = True
        XtraScrollableControl52.Controls.Add(optFWaistDarts0)
        XtraScrollableControl52.Controls.Add(optFWaistDarts3)
        XtraScrollableControl52.Controls.Add(optFWaistDarts2)
        XtraScrollableControl52.Controls.Add(optFWaistDarts1)
        XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl52.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl52.Name = "XtraScrollableControl52"
        XtraScrollableControl52.Size = New System.Drawing.Size(127, 115)
        XtraScrollableControl52.TabIndex = 0
        '
        'optFWaistDarts0
        '
        optFWaistDarts0.Location = New System.Drawing.Point(10, 1)
        optFWaistDarts0.Name = "optFWaistDarts0"
        optFWaistDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts0.Properties.Appearance.Options.UseFont = True
        optFWaistDarts0.Properties.Caption = "0 Darts"
        optFWaistDarts0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts0.Properties.RadioGroupIndex = 1
        optFWaistDarts0.Size = New System.Drawing.Size(105, 20)
        optFWaistDarts0.TabIndex = 3
        optFWaistDarts0.TabStop = False
        optFWaistDarts0.Tag = "0"
        '
        'optFWaistDarts3
        '
        optFWaistDarts3.Location = New System.Drawing.Point(10, 76)
        optFWaistDarts3.Name = "optFWaistDarts3"
        optFWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts3.Properties.Appearance.Options.UseFont = True
        optFWaistDarts3.Properties.Caption = "3 Darts"
        optFWaistDarts3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts3.Properties.RadioGroupIndex = 1
        optFWaistDarts3.Size = New System.Drawing.Size(105, 20)
        optFWaistDarts3.TabIndex = 2
        optFWaistDarts3.TabStop = False
        optFWaistDarts3.Tag = "3"
        '
        'optFWaistDarts2
        '
        optFWaistDarts2.Location = New System.Drawing.Point(10, 51)
        optFWaistDarts2.Name = "optFWaistDarts2"
        optFWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts2.Properties.Appearance.Options.UseFont = True
        optFWaistDarts2.Properties.Caption = "2 Darts"
        optFWaistDarts2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts2.Properties.RadioGroupIndex = 1
        optFWaistDarts2.Size = New System.Drawing.Size(105, 20)
        optFWaistDarts2.TabIndex = 1
        optFWaistDarts2.TabStop = False
        optFWaistDarts2.Tag = "2"
        '
        'optFWaistDarts1
        '
        optFWaistDarts1.EditValue = True
        optFWaistDarts1.Location = New System.Drawing.Point(10, 26)
        optFWaistDarts1.Name = "optFWaistDarts1"
        optFWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFWaistDarts1.Properties.Appearance.Options.UseFont = True
        optFWaistDarts1.Properties.Caption = "1 Dart"
        optFWaistDarts1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optFWaistDarts1.Properties.RadioGroupIndex = 1
        optFWaistDarts1.Size = New System.Drawing.Size(105, 20)
        optFWaistDarts1.TabIndex = 0
        optFWaistDarts1.Tag = "1"
        '
        'GroupControl5
        '
        GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        GroupControl5.Appearance.Options.UseBackColor = True
        GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl5.AppearanceCaption.Options.UseFont = True
        GroupControl5.Controls.Add(XtraScrollableControl4)
        GroupControl5.Location = New System.Drawing.Point(475, 189)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New System.Drawing.Size(132, 177)
        GroupControl5.TabIndex = 33
        GroupControl5.Text = "Pant Leg Style"
        '
        'XtraScrollableControl4
        '
        XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl4.Appearance.Options.UseBackColor = True
        XtraScrollableControl4.Controls.Add(optLegCut5)
        XtraScrollableControl4.Controls.Add(optLegCut4)
        XtraScrollableControl4.Controls.Add(optLegCut3)
        XtraScrollableControl4.Controls.Add(optLegCut2)
        XtraScrollableControl4.Controls.Add(optLegCut1)
        XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl4.Name = "XtraScrollableControl4"
        XtraScrollableControl4.Size = New System.Drawing.Size(128, 152)
        XtraScrollableControl4.TabIndex = 0
        '
        'optLegCut5
        '
        optLegCut5.Location = New System.Drawing.Point(10, 106)
        optLegCut5.Name = "optLegCut5"
        optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut5.Properties.Appearance.Options.UseFont = True
        optLegCut5.Properties.Caption = "Boot Cut"
        optLegCut5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut5.Properties.RadioGroupIndex = 1
        optLegCut5.Size = New System.Drawing.Size(105, 20)
        optLegCut5.TabIndex = 7
        optLegCut5.TabStop = False
        optLegCut5.Tag = "5"
        '
        'optLegCut4
        '
        optLegCut4.Location = New System.Drawing.Point(10, 81)
        optLegCut4.Name = "optLegCut4"
        optLegCut4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut4.Properties.Appearance.Options.UseFont = True
        optLegCut4.Properties.Caption = "Straight"
        optLegCut4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut4.Properties.RadioGroupIndex = 1
        optLegCut4.Size = New System.Drawing.Size(105, 20)
        optLegCut4.TabIndex = 6
        optLegCut4.TabStop = False
        optLegCut4.Tag = "4"
        '
        'optLegCut3
        '
        optLegCut3.Location = New System.Drawing.Point(10, 56)
        optLegCut3.Name = "optLegCut3"
        optLegCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut3.Properties.Appearance.Options.UseFont = True
        optLegCut3.Properties.Caption = "Flared"
        optLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut3.Properties.RadioGroupIndex = 1
        optLegCut3.Size = New System.Drawing.Size(105, 20)
        optLegCut3.TabIndex = 2
        optLegCut3.TabStop = False
        optLegCut3.Tag = "3"
        '
        'optLegCut2
        '
        optLegCut2.Location = New System.Drawing.Point(10, 31)
        optLegCut2.Name = "optLegCut2"
        optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut2.Properties.Appearance.Options.UseFont = True
        optLegCut2.Properties.Caption = "Tapered"
        optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut2.Properties.RadioGroupIndex = 1
        optLegCut2.Size = New System.Drawing.Size(105, 20)
        optLegCut2.TabIndex = 1
        optLegCut2.TabStop = False
        optLegCut2.Tag = "2"
        '
        'optLegCut1
        '
        optLegCut1.EditValue = True
        optLegCut1.Location = New System.Drawing.Point(10, 6)
        optLegCut1.Name = "optLegCut1"
        optLegCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut1.Properties.Appearance.Options.UseFont = True
        optLegCut1.Properties.Caption = "Slim Cut"
        optLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut1.Properties.RadioGroupIndex = 1
        optLegCut1.Size = New System.Drawing.Size(105, 20)
        optLegCut1.TabIndex = 0
        optLegCut1.Tag = "1"
        '
        'XtraTabPage4
        '
        XtraTabPage4.AutoScroll = True
        XtraTabPage4.Controls.Add(GroupControl1)
        XtraTabPage4.Controls.Add(GroupControl33)
        XtraTabPage4.ImageOptions.Image = CType(resources.GetObject("XtraTabPage4.ImageOptions.Image"), System.Drawing.Image)
        XtraTabPage4.Name = "XtraTabPage4"
        XtraTabPage4.Size = New System.Drawing.Size(788, 706)
        XtraTabPage4.Text = "Pocket"
        '
        'GroupControl1
        '
        GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(XtraScrollableControl61)
        GroupControl1.Location = New System.Drawing.Point(16, 12)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New System.Drawing.Size(346, 549)
        GroupControl1.TabIndex = 143
        GroupControl1.Text = "Applied Pockets"
        '
        'XtraScrollableControl61
        '
        XtraScrollableControl61.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl61.Appearance.Options.UseBackColor = True
        XtraScrollableControl61.Controls.Add(LabelControl113)
        XtraScrollableControl61.Controls.Add(cmbPktWidth1)
        XtraScrollableControl61.Controls.Add(cmbPktHeight1)
        XtraScrollableControl61.Controls.Add(LabelControl114)
        XtraScrollableControl61.Controls.Add(LabelControl115)
        XtraScrollableControl61.Controls.Add(cmbPocket1)
        XtraScrollableControl61.Controls.Add(cmbPktWidth2)
        XtraScrollableControl61.Controls.Add(cmbPktHeight2)
        XtraScrollableControl61.Controls.Add(LabelControl116)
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
        XtraScrollableControl61.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl61.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl61.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl61.LookAndFeel.UseDefaultLookAndFeel = False
    End Sub
End Class
