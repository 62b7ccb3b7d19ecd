Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        optHemShape2.TabStop = False
        optHemShape2.Tag = "2"
        optHemShape2.Visible = False
        optHemShape1.EditValue = True
        optHemShape1.Location = New System.Drawing.Point(21, 44)
        optHemShape1.Name = "optHemShape1"
        optHemShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        optHemShape1.Properties.Appearance.Options.UseFont = True
        optHemShape1.Properties.Caption = "Straight"
        optHemShape1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHemShape1.Properties.RadioGroupIndex = 1
        optHemShape1.Size = New System.Drawing.Size(105, 19)
        optHemShape1.TabIndex = 153
        optHemShape1.Tag = "1"
        optHemShape1.Visible = False
        optClosure15.Location = New System.Drawing.Point(128, 224)
        optClosure15.Name = "optClosure15"
        optClosure15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        optClosure15.Properties.Appearance.Options.UseFont = True
        optClosure15.Properties.Caption = "Scarf Front"
        optClosure15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure15.Properties.RadioGroupIndex = 1
        optClosure15.Size = New System.Drawing.Size(105, 19)
        optClosure15.TabIndex = 165
        optClosure15.TabStop = False
        optClosure15.Tag = "15"
        optClosure15.Visible = False
        optClosure5.Location = New System.Drawing.Point(132, 166)
        optClosure5.Name = "optClosure5"
        optClosure5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        optClosure5.Properties.Appearance.Options.UseFont = True
        optClosure5.Properties.Caption = "Side Zipper"
        optClosure5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optClosure5.Properties.RadioGroupIndex = 1
        optClosure5.Size = New System.Drawing.Size(105, 19)
        optClosure5.TabIndex = 177
        optClosure5.TabStop = False
        optClosure5.Tag = "5"
        optClosure5.Visible = False
        optBodLength2.Location = New System.Drawing.Point(132, 195)
        optBodLength2.Name = "optBodLength2"
        optBodLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 8.0!)
        optBodLength2.Properties.Appearance.Options.UseFont = True
        optBodLength2.Properties.Caption = "Midriff Waist"
        optBodLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optBodLength2.Properties.RadioGroupIndex = 1
        optBodLength2.Size = New System.Drawing.Size(101, 19)
        optBodLength2.TabIndex = 169
        optBodLength2.TabStop = False
        optBodLength2.Tag = "2"
        optBodLength2.Visible = False
        'GroupControl10
        '
        GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        GroupControl10.Appearance.Options.UseBackColor = True
        GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl10.AppearanceCaption.Options.UseFont = True
        GroupControl10.Controls.Add(XtraScrollableControl60)
        GroupControl10.Location = New System.Drawing.Point(25, 194)
        GroupControl10.Name = "GroupControl10"
        GroupControl10.Size = New System.Drawing.Size(150, 171)
        GroupControl10.TabIndex = 54
        GroupControl10.Text = "Crotch Cut"
        '
        'XtraScrollableControl60
        '
        XtraScrollableControl60.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl60.Appearance.Options.UseBackColor = True
        XtraScrollableControl60.Controls.Add(chkPantGusset)
        XtraScrollableControl60.Controls.Add(LabelControl33)
        XtraScrollableControl60.Controls.Add(optPantCut3)
        XtraScrollableControl60.Controls.Add(optPantCut2)
        XtraScrollableControl60.Controls.Add(optPantCut1)
        XtraScrollableControl60.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl60.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XtraScrollableControl60.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl60.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl60.Name = "XtraScrollableControl60"
        XtraScrollableControl60.Size = New System.Drawing.Size(146, 146)
        XtraScrollableControl60.TabIndex = 0
        '
        'chkPantGusset
        '
        chkPantGusset.Location = New System.Drawing.Point(15, 109)
        chkPantGusset.Name = "chkPantGusset"
        chkPantGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkPantGusset.Properties.Appearance.Options.UseFont = True
        chkPantGusset.Properties.Caption = "Crotch Gusset"
        chkPantGusset.Size = New System.Drawing.Size(119, 20)
        chkPantGusset.TabIndex = 21
        '
        'LabelControl33
        '
        LabelControl33.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseBackColor = True
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl33.Location = New System.Drawing.Point(26, 92)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(100, 2)
        LabelControl33.TabIndex = 111
        '
        'optPantCut3
        '
        optPantCut3.Location = New System.Drawing.Point(15, 59)
        optPantCut3.Name = "optPantCut3"
        optPantCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut3.Properties.Appearance.Options.UseFont = True
        optPantCut3.Properties.Caption = "Jeans Cut"
        optPantCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut3.Properties.RadioGroupIndex = 1
        optPantCut3.Size = New System.Drawing.Size(100, 20)
        optPantCut3.TabIndex = 2
        optPantCut3.TabStop = False
        optPantCut3.Tag = "3"
        '
        'optPantCut2
        '
        optPantCut2.Location = New System.Drawing.Point(15, 34)
        optPantCut2.Name = "optPantCut2"
        optPantCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut2.Properties.Appearance.Options.UseFont = True
        optPantCut2.Properties.Caption = "Trouser Cut"
        optPantCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut2.Properties.RadioGroupIndex = 1
        optPantCut2.Size = New System.Drawing.Size(100, 20)
        optPantCut2.TabIndex = 1
        optPantCut2.TabStop = False
        optPantCut2.Tag = "2"
        '
        'optPantCut1
        '
        optPantCut1.EditValue = True
        optPantCut1.Location = New System.Drawing.Point(15, 9)
        optPantCut1.Name = "optPantCut1"
        optPantCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantCut1.Properties.Appearance.Options.UseFont = True
        optPantCut1.Properties.Caption = "Slack Cut"
        optPantCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantCut1.Properties.RadioGroupIndex = 1
        optPantCut1.Size = New System.Drawing.Size(100, 20)
        optPantCut1.TabIndex = 0
        optPantCut1.Tag = "1"
        '
        'GroupControl39
        '
        GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        GroupControl39.Appearance.Options.UseBackColor = True
        GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl39.AppearanceCaption.Options.UseFont = True
        GroupControl39.Controls.Add(XtraScrollableControl38)
        GroupControl39.Location = New System.Drawing.Point(342, 18)
        GroupControl39.Name = "GroupControl39"
        GroupControl39.Size = New System.Drawing.Size(135, 365)
        GroupControl39.TabIndex = 53
        GroupControl39.Text = "Hemline"
        '
        'XtraScrollableControl38
        '
        XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl38.Appearance.Options.UseBackColor = True
        XtraScrollableControl38.Controls.Add(optHem14)
        XtraScrollableControl38.Controls.Add(optHem11)
        XtraScrollableControl38.Controls.Add(optHem7)
        XtraScrollableControl38.Controls.Add(optHem8)
        XtraScrollableControl38.Controls.Add(optHem0)
        XtraScrollableControl38.Controls.Add(optHem10)
        XtraScrollableControl38.Controls.Add(optHem9)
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
        XtraScrollableControl38.Size = New System.Drawing.Size(131, 340)
        XtraScrollableControl38.TabIndex = 0
        '
        'optHem14
        '
        optHem14.Location = New System.Drawing.Point(9, 304)
        optHem14.Name = "optHem14"
        optHem14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem14.Properties.Appearance.Options.UseFont = True
        optHem14.Properties.Caption = "Casing"
        optHem14.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem14.Properties.RadioGroupIndex = 1
        optHem14.Size = New System.Drawing.Size(109, 20)
        optHem14.TabIndex = 14
        optHem14.TabStop = False
        optHem14.Tag = "14"
        optHem11.Location = New System.Drawing.Point(10, 278)
        optHem11.Name = "optHem11"
        optHem11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem11.Properties.Appearance.Options.UseFont = True
        optHem11.Properties.Caption = "Pleats"
        optHem11.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem11.Properties.RadioGroupIndex = 1
        optHem11.Size = New System.Drawing.Size(109, 20)
        optHem11.TabIndex = 13
        optHem11.TabStop = False
        optHem11.Tag = "11"
        optHem7.Location = New System.Drawing.Point(10, 253)
        optHem7.Name = "optHem7"
        optHem7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem7.Properties.Appearance.Options.UseFont = True
        optHem7.Properties.Caption = "Scallops"
        optHem7.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem7.Properties.RadioGroupIndex = 1
        optHem7.Size = New System.Drawing.Size(109, 20)
        optHem7.TabIndex = 13
        optHem7.TabStop = False
        optHem7.Tag = "7"
        optHem8.Location = New System.Drawing.Point(10, 228)
        optHem8.Name = "optHem8"
        optHem8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem8.Properties.Appearance.Options.UseFont = True
        optHem8.Properties.Caption = "Points"
        optHem8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem8.Properties.RadioGroupIndex = 1
        optHem8.Size = New System.Drawing.Size(109, 20)
        optHem8.TabIndex = 12
        optHem8.TabStop = False
        optHem8.Tag = "8"
        optHem0.EditValue = True
        optHem0.Location = New System.Drawing.Point(10, 7)
        optHem0.Name = "optHem0"
        optHem0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem0.Properties.Appearance.Options.UseFont = True
        optHem0.Properties.Caption = "None"
        optHem0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem0.Properties.RadioGroupIndex = 1
        optHem0.Size = New System.Drawing.Size(109, 20)
        optHem0.TabIndex = 11
        optHem0.Tag = "0"
        optHem10.Location = New System.Drawing.Point(10, 203)
        optHem10.Name = "optHem10"
        optHem10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem10.Properties.Appearance.Options.UseFont = True
        optHem10.Properties.Caption = "Ribbing"
        optHem10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem10.Properties.RadioGroupIndex = 1
        optHem10.Size = New System.Drawing.Size(109, 20)
        optHem10.TabIndex = 10
        optHem10.TabStop = False
        optHem10.Tag = "10"
        optHem9.Location = New System.Drawing.Point(10, 178)
        optHem9.Name = "optHem9"
        optHem9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem9.Properties.Appearance.Options.UseFont = True
        optHem9.Properties.Caption = "Handkerchief"
        optHem9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem9.Properties.RadioGroupIndex = 1
        optHem9.Size = New System.Drawing.Size(109, 20)
        optHem9.TabIndex = 9
        optHem9.TabStop = False
        optHem9.Tag = "9"
        optHem6.Location = New System.Drawing.Point(10, 153)
        optHem6.Name = "optHem6"
        optHem6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem6.Properties.Appearance.Options.UseFont = True
        optHem6.Properties.Caption = "Ruffles"
        optHem6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem6.Properties.RadioGroupIndex = 1
        optHem6.Size = New System.Drawing.Size(109, 20)
        optHem6.TabIndex = 8
        optHem6.TabStop = False
        optHem6.Tag = "6"
        optHem5.Location = New System.Drawing.Point(10, 128)
        optHem5.Name = "optHem5"
        optHem5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem5.Properties.Appearance.Options.UseFont = True
        optHem5.Properties.Caption = "Cuffs"
        optHem5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem5.Properties.RadioGroupIndex = 1
        optHem5.Size = New System.Drawing.Size(109, 20)
        optHem5.TabIndex = 7
        optHem5.TabStop = False
        optHem5.Tag = "5"
        optHem4.Location = New System.Drawing.Point(10, 104)
        optHem4.Name = "optHem4"
        optHem4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem4.Properties.Appearance.Options.UseFont = True
        optHem4.Properties.Caption = "Flounce"
        optHem4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem4.Properties.RadioGroupIndex = 1
        optHem4.Size = New System.Drawing.Size(109, 20)
        optHem4.TabIndex = 6
        optHem4.TabStop = False
        optHem4.Tag = "4"
        optHem3.Location = New System.Drawing.Point(10, 79)
        optHem3.Name = "optHem3"
        optHem3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem3.Properties.Appearance.Options.UseFont = True
        optHem3.Properties.Caption = "Godets"
        optHem3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem3.Properties.RadioGroupIndex = 1
        optHem3.Size = New System.Drawing.Size(109, 20)
        optHem3.TabIndex = 2
        optHem3.TabStop = False
        optHem3.Tag = "3"
        optHem2.Location = New System.Drawing.Point(10, 54)
        optHem2.Name = "optHem2"
        optHem2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem2.Properties.Appearance.Options.UseFont = True
        optHem2.Properties.Caption = "Band"
        optHem2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem2.Properties.RadioGroupIndex = 1
        optHem2.Size = New System.Drawing.Size(109, 20)
        optHem2.TabIndex = 1
        optHem2.TabStop = False
        optHem2.Tag = "2"
        optHem1.Location = New System.Drawing.Point(10, 32)
        optHem1.Name = "optHem1"
        optHem1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optHem1.Properties.Appearance.Options.UseFont = True
        optHem1.Properties.Caption = "Stirrups"
        optHem1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optHem1.Properties.RadioGroupIndex = 1
        optHem1.Size = New System.Drawing.Size(109, 20)
        optHem1.TabIndex = 0
        optHem1.TabStop = False
        optHem1.Tag = "1"
        '
        'GroupControl12
        '
        GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        GroupControl12.Appearance.Options.UseBackColor = True
        GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl12.AppearanceCaption.Options.UseFont = True
        GroupControl12.Controls.Add(XtraScrollableControl59)
        GroupControl12.Location = New System.Drawing.Point(192, 194)
        GroupControl12.Name = "GroupControl12"
        GroupControl12.Size = New System.Drawing.Size(132, 171)
        GroupControl12.TabIndex = 52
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
        XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl59.Name = "XtraScrollableControl59"
        XtraScrollableControl59.Size = New System.Drawing.Size(128, 146)
        XtraScrollableControl59.TabIndex = 0
        '
        'optPantLength5
        '
        optPantLength5.EditValue = True
        optPantLength5.Location = New System.Drawing.Point(14, 107)
        optPantLength5.Name = "optPantLength5"
        optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength5.Properties.Appearance.Options.UseFont = True
        optPantLength5.Properties.Caption = "Pant"
        optPantLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength5.Properties.RadioGroupIndex = 1
        optPantLength5.Size = New System.Drawing.Size(95, 20)
        optPantLength5.TabIndex = 4
        optPantLength5.Tag = "5"
        '
        'optPantLength4
        '
        optPantLength4.Location = New System.Drawing.Point(14, 82)
        optPantLength4.Name = "optPantLength4"
        optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength4.Properties.Appearance.Options.UseFont = True
        optPantLength4.Properties.Caption = "Capri"
        optPantLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength4.Properties.RadioGroupIndex = 1
        optPantLength4.Size = New System.Drawing.Size(95, 20)
        optPantLength4.TabIndex = 3
        optPantLength4.TabStop = False
        optPantLength4.Tag = "4"
        '
        'optPantLength3
        '
        optPantLength3.Location = New System.Drawing.Point(14, 57)
        optPantLength3.Name = "optPantLength3"
        optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength3.Properties.Appearance.Options.UseFont = True
        optPantLength3.Properties.Caption = "Knee"
        optPantLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength3.Properties.RadioGroupIndex = 1
        optPantLength3.Size = New System.Drawing.Size(95, 20)
        optPantLength3.TabIndex = 2
        optPantLength3.TabStop = False
        optPantLength3.Tag = "3"
        '
        'optPantLength2
        '
        optPantLength2.Location = New System.Drawing.Point(14, 32)
        optPantLength2.Name = "optPantLength2"
        optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength2.Properties.Appearance.Options.UseFont = True
        optPantLength2.Properties.Caption = "Bermuda"
        optPantLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength2.Properties.RadioGroupIndex = 1
        optPantLength2.Size = New System.Drawing.Size(95, 20)
        optPantLength2.TabIndex = 1
        optPantLength2.TabStop = False
        optPantLength2.Tag = "2"
        '
        'optPantLength1
        '
        optPantLength1.Location = New System.Drawing.Point(14, 7)
        optPantLength1.Name = "optPantLength1"
        optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPantLength1.Properties.Appearance.Options.UseFont = True
        optPantLength1.Properties.Caption = "Shorts"
        optPantLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPantLength1.Properties.RadioGroupIndex = 1
        optPantLength1.Size = New System.Drawing.Size(95, 20)
        optPantLength1.TabIndex = 0
        optPantLength1.TabStop = False
        optPantLength1.Tag = "1"
        '
        'grpLegCut1
        '
        grpLegCut1.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut1.Appearance.Options.UseBackColor = True
        grpLegCut1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpLegCut1.AppearanceCaption.Options.UseFont = True
        grpLegCut1.Controls.Add(grpLegCut)
        grpLegCut1.Location = New System.Drawing.Point(192, 18)
        grpLegCut1.Name = "grpLegCut1"
        grpLegCut1.Size = New System.Drawing.Size(132, 165)
        grpLegCut1.TabIndex = 51
        grpLegCut1.Text = "Pant Leg Style"
        '
        'grpLegCut
        '
        grpLegCut.Appearance.BackColor = System.Drawing.Color.White
        grpLegCut.Appearance.Options.UseBackColor = True
        grpLegCut.Controls.Add(optLegCut5)
        grpLegCut.Controls.Add(optLegCut4)
        grpLegCut.Controls.Add(optLegCut3)
        grpLegCut.Controls.Add(optLegCut2)
        grpLegCut.Controls.Add(optLegCut1)
        grpLegCut.Dock = System.Windows.Forms.DockStyle.Fill
        grpLegCut.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpLegCut.Location = New System.Drawing.Point(2, 23)
        grpLegCut.LookAndFeel.UseDefaultLookAndFeel = False
        grpLegCut.Name = "grpLegCut"
        grpLegCut.Size = New System.Drawing.Size(128, 140)
        grpLegCut.TabIndex = 0
        '
        'optLegCut5
        '
        optLegCut5.Location = New System.Drawing.Point(13, 110)
        optLegCut5.Name = "optLegCut5"
        optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut5.Properties.Appearance.Options.UseFont = True
        optLegCut5.Properties.Caption = "Boot Cut"
        optLegCut5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut5.Properties.RadioGroupIndex = 1
        optLegCut5.Size = New System.Drawing.Size(90, 20)
        optLegCut5.TabIndex = 7
        optLegCut5.TabStop = False
        optLegCut5.Tag = "5"
        '
        'optLegCut4
        '
        optLegCut4.Location = New System.Drawing.Point(13, 85)
        optLegCut4.Name = "optLegCut4"
        optLegCut4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut4.Properties.Appearance.Options.UseFont = True
        optLegCut4.Properties.Caption = "Straight"
        optLegCut4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut4.Properties.RadioGroupIndex = 1
        optLegCut4.Size = New System.Drawing.Size(90, 20)
        optLegCut4.TabIndex = 6
        optLegCut4.TabStop = False
        optLegCut4.Tag = "4"
        '
        'optLegCut3
        '
        optLegCut3.Location = New System.Drawing.Point(14, 60)
        optLegCut3.Name = "optLegCut3"
        optLegCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut3.Properties.Appearance.Options.UseFont = True
        optLegCut3.Properties.Caption = "Flared"
        optLegCut3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut3.Properties.RadioGroupIndex = 1
        optLegCut3.Size = New System.Drawing.Size(90, 20)
        optLegCut3.TabIndex = 2
        optLegCut3.TabStop = False
        optLegCut3.Tag = "3"
        '
        'optLegCut2
        '
        optLegCut2.Location = New System.Drawing.Point(14, 35)
        optLegCut2.Name = "optLegCut2"
        optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut2.Properties.Appearance.Options.UseFont = True
        optLegCut2.Properties.Caption = "Tapered"
        optLegCut2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut2.Properties.RadioGroupIndex = 1
        optLegCut2.Size = New System.Drawing.Size(90, 20)
        optLegCut2.TabIndex = 1
        optLegCut2.TabStop = False
        optLegCut2.Tag = "2"
        '
        'optLegCut1
        '
        optLegCut1.EditValue = True
        optLegCut1.Location = New System.Drawing.Point(14, 10)
        optLegCut1.Name = "optLegCut1"
        optLegCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optLegCut1.Properties.Appearance.Options.UseFont = True
        optLegCut1.Properties.Caption = "Slim Cut"
        optLegCut1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optLegCut1.Properties.RadioGroupIndex = 1
        optLegCut1.Size = New System.Drawing.Size(90, 20)
        optLegCut1.TabIndex = 0
        optLegCut1.Tag = "1"
        '
        'GroupControl4
        '
        GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        GroupControl4.Appearance.Options.UseBackColor = True
        GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl4.AppearanceCaption.Options.UseFont = True
        GroupControl4.Controls.Add(XtraScrollableControl37)
        GroupControl4.Location = New System.Drawing.Point(25, 18)
        GroupControl4.Name = "GroupControl4"
        GroupControl4.Size = New System.Drawing.Size(150, 170)
        GroupControl4.TabIndex = 50
        GroupControl4.Text = "Style"
        '
        'XtraScrollableControl37
        '
        XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl37.Appearance.Options.UseBackColor = True
        XtraScrollableControl37.Controls.Add(optPStyle3)
        XtraScrollableControl37.Controls.Add(optPStyle2)
        XtraScrollableControl37.Controls.Add(optPStyle4)
        XtraScrollableControl37.Controls.Add(optPStyle1)
        XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl37.Name = "XtraScrollableControl37"
        XtraScrollableControl37.Size = New System.Drawing.Size(146, 145)
        XtraScrollableControl37.TabIndex = 0
        '
        'optPStyle3
        '
        optPStyle3.Enabled = False
        optPStyle3.Location = New System.Drawing.Point(15, 74)
        optPStyle3.Name = "optPStyle3"
        optPStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle3.Properties.Appearance.Options.UseFont = True
        optPStyle3.Properties.Caption = "Gathered"
        optPStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle3.Properties.RadioGroupIndex = 1
        optPStyle3.Size = New System.Drawing.Size(95, 20)
        optPStyle3.TabIndex = 2
        optPStyle3.TabStop = False
        optPStyle3.Tag = "3"
        '
        'optPStyle2
        '
        optPStyle2.Enabled = False
        optPStyle2.Location = New System.Drawing.Point(15, 43)
        optPStyle2.Name = "optPStyle2"
        optPStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle2.Properties.Appearance.Options.UseFont = True
        optPStyle2.Properties.Caption = "Princess"
        optPStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle2.Properties.RadioGroupIndex = 1
        optPStyle2.Size = New System.Drawing.Size(95, 20)
        optPStyle2.TabIndex = 1
        optPStyle2.TabStop = False
        optPStyle2.Tag = "2"
        '
        'optPStyle4
        '
        optPStyle4.Location = New System.Drawing.Point(15, 105)
        optPStyle4.Name = "optPStyle4"
        optPStyle4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle4.Properties.Appearance.Options.UseFont = True
        optPStyle4.Properties.Caption = "Culottes"
        optPStyle4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle4.Properties.RadioGroupIndex = 1
        optPStyle4.Size = New System.Drawing.Size(95, 20)
        optPStyle4.TabIndex = 2
        optPStyle4.TabStop = False
        optPStyle4.Tag = "4"
        '
        'optPStyle1
        '
        optPStyle1.EditValue = True
        optPStyle1.Location = New System.Drawing.Point(15, 11)
        optPStyle1.Name = "optPStyle1"
        optPStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optPStyle1.Properties.Appearance.Options.UseFont = True
        optPStyle1.Properties.Caption = "Classic"
        optPStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optPStyle1.Properties.RadioGroupIndex = 1
        optPStyle1.Size = New System.Drawing.Size(95, 20)
        optPStyle1.TabIndex = 0
        optPStyle1.Tag = "1"
        '
        'GroupControl40
        '
        GroupControl40.Appearance.BackColor = System.Drawing.Color.White
        GroupControl40.Appearance.Options.UseBackColor = True
        GroupControl40.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl40.AppearanceCaption.Options.UseFont = True
        GroupControl40.Controls.Add(XtraScrollableControl39)
        GroupControl40.Location = New System.Drawing.Point(189, 377)
        GroupControl40.Name = "GroupControl40"
        GroupControl40.Size = New System.Drawing.Size(135, 119)
        GroupControl40.TabIndex = 49
        GroupControl40.Text = "Godet Style"
        '
        'XtraScrollableControl39
        '
        XtraScrollableControl39.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl39.Appearance.Options.UseBackColor = True
        XtraScrollableControl39.Controls.Add(optGodetStyle3)
        XtraScrollableControl39.Controls.Add(optGodetStyle2)
        XtraScrollableControl39.Controls.Add(optGodetStyle1)
        XtraScrollableControl39.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl39.Location = New System.Drawing.Point(2, 23)
        XtraScrollableControl39.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl39.Name = "XtraScrollableControl39"
        XtraScrollableControl39.Size = New System.Drawing.Size(131, 94)
        XtraScrollableControl39.TabIndex = 0
        '
        'optGodetStyle3
        '
        optGodetStyle3.Enabled = False
        optGodetStyle3.Location = New System.Drawing.Point(11, 59)
        optGodetStyle3.Name = "optGodetStyle3"
        optGodetStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle3.Properties.Appearance.Options.UseFont = True
        optGodetStyle3.Properties.Caption = "Circle"
        optGodetStyle3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle3.Properties.RadioGroupIndex = 1
        optGodetStyle3.Size = New System.Drawing.Size(108, 20)
        optGodetStyle3.TabIndex = 2
        optGodetStyle3.TabStop = False
        optGodetStyle3.Tag = "3"
        '
        'optGodetStyle2
        '
        optGodetStyle2.Enabled = False
        optGodetStyle2.Location = New System.Drawing.Point(10, 34)
        optGodetStyle2.Name = "optGodetStyle2"
        optGodetStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle2.Properties.Appearance.Options.UseFont = True
        optGodetStyle2.Properties.Caption = "Semi-Circle"
        optGodetStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle2.Properties.RadioGroupIndex = 1
        optGodetStyle2.Size = New System.Drawing.Size(108, 20)
        optGodetStyle2.TabIndex = 1
        optGodetStyle2.TabStop = False
        optGodetStyle2.Tag = "2"
        '
        'optGodetStyle1
        '
        optGodetStyle1.EditValue = True
        optGodetStyle1.Enabled = False
        optGodetStyle1.Location = New System.Drawing.Point(11, 9)
        optGodetStyle1.Name = "optGodetStyle1"
        optGodetStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optGodetStyle1.Properties.Appearance.Options.UseFont = True
        optGodetStyle1.Properties.Caption = "Triangle"
        optGodetStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        optGodetStyle1.Properties.RadioGroupIndex = 1
        optGodetStyle1.Size = New System.Drawing.Size(108, 20)
        optGodetStyle1.TabIndex = 0
        optGodetStyle1.Tag = "1"
        '
        'GroupControl1
        '
        GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        GroupControl1.Appearance.Options.UseBackColor = True
        GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl1.AppearanceCaption.Options.UseFont = True
        GroupControl1.Controls.Add(cmbPointDepth)
        GroupControl1.Controls.Add(LabelControl74)
        GroupControl1.Controls.Add(XtraScrollableControl13)
        GroupControl1.Location = New System.Drawing.Point(500, 364)
        GroupControl1.Name = "GroupControl1"
        GroupControl1.Size = New System.Drawing.Size(216, 178)
        GroupControl1.TabIndex = 35
        GroupControl1.Text = "Hemline Settings"
        '
        'cmbPointDepth
        '
        cmbPointDepth.Enabled = False
        cmbPointDepth.Location = New System.Drawing.Point(99, 190)
        cmbPointDepth.Name = "cmbPointDepth"
        cmbPointDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbPointDepth.Size = New System.Drawing.Size(63, 20)
        cmbPointDepth.TabIndex = 97
        '
        'LabelControl74
        '
        LabelControl74.Location = New System.Drawing.Point(8, 191)
        LabelControl74.Name = "LabelControl74"
        LabelControl74.Size = New System.Drawing.Size(51, 13)
        LabelControl74.TabIndex = 96
        LabelControl74.Text = "Pt/Scallop:"
        '
        'XtraScrollableControl13
        '
        XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl13.Appearance.Options.UseBackColor = True
        XtraScrollableControl13.Controls.Add(cmbCuffWidth)
        XtraScrollableControl13.Controls.Add(LabelControl53)
        XtraScrollableControl13.Controls.Add(cmbGodetWidth)
        XtraScrollableControl13.Controls.Add(cmbGodetHeight)
        XtraScrollableControl13.Controls.Add(cmbRuffleGathers)
        XtraScrollableControl13.Controls.Add(LabelControl51)
        XtraScrollableControl13.Controls.Add(LabelControl52)
        XtraScrollableControl13.Controls.Add(LabelControl54)
        XtraScrollableControl13.Controls.Add(LabelControl55)
        XtraScrollableControl13.Controls.Add(cmbRuffleWidth)
        XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

End Class
