Partial Class frmESkirts
    Inherits DevExpress.XtraEditors.XtraForm

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESkirts))
        CType(Me.optPanelStyle2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optPanelStyle2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optPanelStyle2.Properties.Caption = "Scalloped"
        Me.optPanelStyle2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPanelStyle2.Properties.RadioGroupIndex = 1
        Me.optPanelStyle2.Size = New System.Drawing.Size(85, 20)
        Me.optPanelStyle2.TabIndex = 2
        Me.optPanelStyle2.TabStop = False
        Me.optPanelStyle2.Tag = "2"
        Me.optPanelStyle1.EditValue = True
        Me.optPanelStyle1.Enabled = False
        Me.optPanelStyle1.Location = New System.Drawing.Point(8, 14)
        Me.optPanelStyle1.Name = "optPanelStyle1"
        CType(Me.optPanelStyle1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optPanelStyle1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optPanelStyle1.Properties.Caption = "Pointed"
        Me.optPanelStyle1.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPanelStyle1.Properties.RadioGroupIndex = 1
        Me.optPanelStyle1.Size = New System.Drawing.Size(85, 20)
        Me.optPanelStyle1.TabIndex = 2
        Me.optPanelStyle1.Tag = "1"
        Me.GroupControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl11.Appearance.Options.UseFont = True
        Me.GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl11.AppearanceCaption.Options.UseFont = True
        Me.GroupControl11.Controls.Add(Me.lstStyles)
        Me.GroupControl11.Location = New System.Drawing.Point(288, 14)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(195, 434)
        Me.GroupControl11.TabIndex = 361
        Me.GroupControl11.Text = "Styles"
        Me.lstStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStyles.Appearance.Options.UseFont = True
        Me.lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStyles.ImageList = Me.imgStyles
        Me.lstStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstStyles.Name = "lstStyles"
        Me.lstStyles.Size = New System.Drawing.Size(191, 409)
        Me.lstStyles.TabIndex = 361
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "B0.png")
        Me.imgStyles.Images.SetKeyName(1, "B1.png")
        Me.imgStyles.Images.SetKeyName(2, "B2.png")
        Me.imgStyles.Images.SetKeyName(3, "B3.png")
        Me.imgStyles.Images.SetKeyName(4, "B4.png")
        Me.imgStyles.Images.SetKeyName(5, "B5.png")
        Me.imgStyles.Images.SetKeyName(6, "B6.png")
        Me.imgStyles.Images.SetKeyName(7, "B7.png")
        Me.imgStyles.Images.SetKeyName(8, "B8.png")
        Me.imgStyles.Images.SetKeyName(9, "B9.png")
        Me.imgStyles.Images.SetKeyName(10, "B10.png")
        Me.imgStyles.Images.SetKeyName(11, "B11.png")
        '
        'grpUClosure
        '
        Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUClosure.Appearance.Options.UseBackColor = True
        Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUClosure.AppearanceCaption.Options.UseFont = True
        Me.grpUClosure.Controls.Add(Me.XtraScrollableControl5)
        Me.grpUClosure.Location = New System.Drawing.Point(638, 219)
        Me.grpUClosure.Name = "grpUClosure"
        Me.grpUClosure.Size = New System.Drawing.Size(131, 127)
        Me.grpUClosure.TabIndex = 6
        Me.grpUClosure.Text = "Closure"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure5)
        Me.XtraScrollableControl5.Controls.Add(Me.optClosure4)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(127, 102)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'optClosure5
        '
        Me.optClosure5.Location = New System.Drawing.Point(9, 58)
        Me.optClosure5.Name = "optClosure5"
        CType(Me.optClosure5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optClosure5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optClosure5.Properties.Caption = "Side Zipper"
        Me.optClosure5.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure5.Properties.RadioGroupIndex = 1
        Me.optClosure5.Size = New System.Drawing.Size(98, 20)
        Me.optClosure5.TabIndex = 8
        Me.optClosure5.TabStop = False
        Me.optClosure5.Tag = "5"
        '
        'optClosure4
        '
        Me.optClosure4.EditValue = True
        Me.optClosure4.Location = New System.Drawing.Point(9, 17)
        Me.optClosure4.Name = "optClosure4"
        CType(Me.optClosure4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optClosure4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optClosure4.Properties.Caption = "Back Zipper"
        Me.optClosure4.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure4.Properties.RadioGroupIndex = 1
        Me.optClosure4.Size = New System.Drawing.Size(98, 20)
        Me.optClosure4.TabIndex = 7
        Me.optClosure4.Tag = "4"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl3.Location = New System.Drawing.Point(638, 14)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(131, 197)
        Me.GroupControl3.TabIndex = 26
        Me.GroupControl3.Text = "Waistline"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.optWaist4)
        Me.XtraScrollableControl13.Controls.Add(Me.optWaist3)
        Me.XtraScrollableControl13.Controls.Add(Me.optWaist6)
        Me.XtraScrollableControl13.Controls.Add(Me.optWaist2)
        Me.XtraScrollableControl13.Controls.Add(Me.optWaist1)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(127, 172)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'optWaist4
        '
        Me.optWaist4.Location = New System.Drawing.Point(12, 107)
        Me.optWaist4.Name = "optWaist4"
        CType(Me.optWaist4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optWaist4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optWaist4.Properties.Caption = "Elastic Back"
        Me.optWaist4.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist4.Properties.RadioGroupIndex = 1
        Me.optWaist4.Size = New System.Drawing.Size(105, 20)
        Me.optWaist4.TabIndex = 7
        Me.optWaist4.TabStop = False
        Me.optWaist4.Tag = "4"
        '
        'optWaist3
        '
        Me.optWaist3.Location = New System.Drawing.Point(12, 74)
        Me.optWaist3.Name = "optWaist3"
        CType(Me.optWaist3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optWaist3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optWaist3.Properties.Caption = "Full Elastic"
        Me.optWaist3.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist3.Properties.RadioGroupIndex = 1
        Me.optWaist3.Size = New System.Drawing.Size(105, 20)
        Me.optWaist3.TabIndex = 6
        Me.optWaist3.TabStop = False
        Me.optWaist3.Tag = "3"
        '
        'optWaist6
        '
        Me.optWaist6.Location = New System.Drawing.Point(12, 140)
        Me.optWaist6.Name = "optWaist6"
        CType(Me.optWaist6.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optWaist6.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optWaist6.Properties.Caption = "Contoured"
        Me.optWaist6.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist6.Properties.RadioGroupIndex = 1
        Me.optWaist6.Size = New System.Drawing.Size(105, 20)
        Me.optWaist6.TabIndex = 4
        Me.optWaist6.TabStop = False
        Me.optWaist6.Tag = "6"
        '
        'optWaist2
        '
        Me.optWaist2.Location = New System.Drawing.Point(12, 41)
        Me.optWaist2.Name = "optWaist2"
        CType(Me.optWaist2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optWaist2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optWaist2.Properties.Caption = "Facing"
        Me.optWaist2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist2.Properties.RadioGroupIndex = 1
        Me.optWaist2.Size = New System.Drawing.Size(105, 20)
        Me.optWaist2.TabIndex = 2
        Me.optWaist2.TabStop = False
        Me.optWaist2.Tag = "2"
        '
        'optWaist1
        '
        Me.optWaist1.EditValue = True
        Me.optWaist1.Location = New System.Drawing.Point(12, 11)
        Me.optWaist1.Name = "optWaist1"
        CType(Me.optWaist1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optWaist1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optWaist1.Properties.Caption = "Waistband"
        Me.optWaist1.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist1.Properties.RadioGroupIndex = 1
        Me.optWaist1.Size = New System.Drawing.Size(105, 20)
        Me.optWaist1.TabIndex = 1
        Me.optWaist1.Tag = "1"
        '
        'GroupControl17
        '
        Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl17.Appearance.Options.UseBackColor = True
        Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl17.AppearanceCaption.Options.UseFont = True
        Me.GroupControl17.Controls.Add(Me.XtraScrollableControl16)
        Me.GroupControl17.Location = New System.Drawing.Point(503, 146)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(116, 120)
        Me.GroupControl17.TabIndex = 28
        Me.GroupControl17.Text = "Back Darts"
        '
        'XtraScrollableControl16
        '
        Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl16.Controls.Add(Me.optBWaistDarts3)
        Me.XtraScrollableControl16.Controls.Add(Me.optBWaistDarts2)
        Me.XtraScrollableControl16.Controls.Add(Me.optBWaistDarts1)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(112, 95)
        Me.XtraScrollableControl16.TabIndex = 0
        '
        'optBWaistDarts3
        '
        Me.optBWaistDarts3.Location = New System.Drawing.Point(7, 57)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        CType(Me.optBWaistDarts3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optBWaistDarts3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optBWaistDarts3.Properties.Caption = "3 Darts"
        Me.optBWaistDarts3.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts3.TabIndex = 2
        Me.optBWaistDarts3.TabStop = False
        Me.optBWaistDarts3.Tag = "3"
        '
        'optBWaistDarts2
        '
        Me.optBWaistDarts2.Location = New System.Drawing.Point(7, 32)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        CType(Me.optBWaistDarts2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optBWaistDarts2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optBWaistDarts2.Properties.Caption = "2 Darts"
        Me.optBWaistDarts2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts2.TabIndex = 1
        Me.optBWaistDarts2.TabStop = False
        Me.optBWaistDarts2.Tag = "2"
        '
        'optBWaistDarts1
        '
        Me.optBWaistDarts1.EditValue = True
        Me.optBWaistDarts1.Location = New System.Drawing.Point(7, 7)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        CType(Me.optBWaistDarts1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optBWaistDarts1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optBWaistDarts1.Properties.Caption = "1 Dart"
        Me.optBWaistDarts1.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts1.TabIndex = 0
        Me.optBWaistDarts1.Tag = "1"
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl15)
        Me.GroupControl16.Location = New System.Drawing.Point(503, 14)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(116, 120)
        Me.GroupControl16.TabIndex = 27
        Me.GroupControl16.Text = "Front Darts"
        '
        'XtraScrollableControl15
        '
        Me.XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl15.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl15.Controls.Add(Me.optFWaistDarts3)
        Me.XtraScrollableControl15.Controls.Add(Me.optFWaistDarts2)
        Me.XtraScrollableControl15.Controls.Add(Me.optFWaistDarts1)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(112, 95)
        Me.XtraScrollableControl15.TabIndex = 0
        '
        'optFWaistDarts3
        '
        Me.optFWaistDarts3.Location = New System.Drawing.Point(7, 54)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        CType(Me.optFWaistDarts3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFWaistDarts3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFWaistDarts3.Properties.Caption = "3 Darts"
        Me.optFWaistDarts3.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts3.TabIndex = 2
        Me.optFWaistDarts3.TabStop = False
        Me.optFWaistDarts3.Tag = "3"
        '
        'optFWaistDarts2
        '
        Me.optFWaistDarts2.Location = New System.Drawing.Point(7, 29)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        CType(Me.optFWaistDarts2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFWaistDarts2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFWaistDarts2.Properties.Caption = "2 Darts"
        Me.optFWaistDarts2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts2.TabIndex = 1
        Me.optFWaistDarts2.TabStop = False
        Me.optFWaistDarts2.Tag = "2"
        '
        'optFWaistDarts1
        '
        Me.optFWaistDarts1.EditValue = True
        Me.optFWaistDarts1.Location = New System.Drawing.Point(7, 4)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        CType(Me.optFWaistDarts1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFWaistDarts1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFWaistDarts1.Properties.Caption = "1 Dart"
        Me.optFWaistDarts1.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts1.TabIndex = 0
        Me.optFWaistDarts1.Tag = "1"
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl59)
        Me.GroupControl12.Location = New System.Drawing.Point(638, 356)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(131, 179)
        Me.GroupControl12.TabIndex = 25
        Me.GroupControl12.Text = "Skirt Length"
        '
        'XtraScrollableControl59
        '
        Me.XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl59.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl59.Controls.Add(Me.optSkirtLength5)
        Me.XtraScrollableControl59.Controls.Add(Me.optSkirtLength4)
        Me.XtraScrollableControl59.Controls.Add(Me.optSkirtLength3)
        Me.XtraScrollableControl59.Controls.Add(Me.optSkirtLength2)
        Me.XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl59.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl59.Name = "XtraScrollableControl59"
        Me.XtraScrollableControl59.Size = New System.Drawing.Size(127, 154)
        Me.XtraScrollableControl59.TabIndex = 0
        '
        'optSkirtLength5
        '
        Me.optSkirtLength5.Location = New System.Drawing.Point(16, 106)
        Me.optSkirtLength5.Name = "optSkirtLength5"
        CType(Me.optSkirtLength5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSkirtLength5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSkirtLength5.Properties.Caption = "Floor"
        Me.optSkirtLength5.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSkirtLength5.Properties.RadioGroupIndex = 1
        Me.optSkirtLength5.Size = New System.Drawing.Size(77, 20)
        Me.optSkirtLength5.TabIndex = 4
        Me.optSkirtLength5.TabStop = False
        Me.optSkirtLength5.Tag = "5"
        '
        'optSkirtLength4
        '
        Me.optSkirtLength4.Location = New System.Drawing.Point(16, 73)
        Me.optSkirtLength4.Name = "optSkirtLength4"
        CType(Me.optSkirtLength4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSkirtLength4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSkirtLength4.Properties.Caption = "Maxi"
        Me.optSkirtLength4.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSkirtLength4.Properties.RadioGroupIndex = 1
        Me.optSkirtLength4.Size = New System.Drawing.Size(77, 20)
        Me.optSkirtLength4.TabIndex = 3
        Me.optSkirtLength4.TabStop = False
        Me.optSkirtLength4.Tag = "4"
        '
        'optSkirtLength3
        '
        Me.optSkirtLength3.Location = New System.Drawing.Point(16, 41)
        Me.optSkirtLength3.Name = "optSkirtLength3"
        CType(Me.optSkirtLength3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSkirtLength3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSkirtLength3.Properties.Caption = "Midi"
        Me.optSkirtLength3.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSkirtLength3.Properties.RadioGroupIndex = 1
        Me.optSkirtLength3.Size = New System.Drawing.Size(77, 20)
        Me.optSkirtLength3.TabIndex = 2
        Me.optSkirtLength3.TabStop = False
        Me.optSkirtLength3.Tag = "3"
        '
        'optSkirtLength2
        '
        Me.optSkirtLength2.EditValue = True
        Me.optSkirtLength2.Location = New System.Drawing.Point(16, 11)
        Me.optSkirtLength2.Name = "optSkirtLength2"
        CType(Me.optSkirtLength2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSkirtLength2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSkirtLength2.Properties.Caption = "Knee"
        Me.optSkirtLength2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSkirtLength2.Properties.RadioGroupIndex = 1
        Me.optSkirtLength2.Size = New System.Drawing.Size(77, 20)
        Me.optSkirtLength2.TabIndex = 1
        Me.optSkirtLength2.Tag = "2"
        '
        'grpHemSweep
        '
        Me.grpHemSweep.Appearance.BackColor = System.Drawing.Color.White
        Me.grpHemSweep.Appearance.Options.UseBackColor = True
        Me.grpHemSweep.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHemSweep.AppearanceCaption.Options.UseFont = True
        Me.grpHemSweep.Controls.Add(Me.XtraScrollableControl10)
        Me.grpHemSweep.Location = New System.Drawing.Point(503, 279)
        Me.grpHemSweep.Name = "grpHemSweep"
        Me.grpHemSweep.Size = New System.Drawing.Size(116, 103)
        Me.grpHemSweep.TabIndex = 10
        Me.grpHemSweep.Text = "Hem Sweep"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep2)
        Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep1)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(112, 78)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'optHemSweep2
        '
        Me.optHemSweep2.Location = New System.Drawing.Point(7, 39)
        Me.optHemSweep2.Name = "optHemSweep2"
        CType(Me.optHemSweep2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optHemSweep2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optHemSweep2.Properties.Caption = "Flared"
        Me.optHemSweep2.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optHemSweep2.Properties.RadioGroupIndex = 1
        Me.optHemSweep2.Size = New System.Drawing.Size(78, 20)
        Me.optHemSweep2.TabIndex = 1
        Me.optHemSweep2.TabStop = False
        Me.optHemSweep2.Tag = "2"
        '
        'optHemSweep1
        '
        Me.optHemSweep1.EditValue = True
        Me.optHemSweep1.Location = New System.Drawing.Point(7, 8)
        Me.optHemSweep1.Name = "optHemSweep1"
        CType(Me.optHemSweep1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optHemSweep1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optHemSweep1.Properties.Caption = "Straight"
        Me.optHemSweep1.Properties.CheckStyle = CType((DevExpress.XtraEditors.Controls.CheckStyles.UserDefined Or DevExpress.XtraEditors.Controls.CheckStyles.Radio), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optHemSweep1.Properties.RadioGroupIndex = 1
        Me.optHemSweep1.Size = New System.Drawing.Size(78, 20)
        Me.optHemSweep1.TabIndex = 0
        Me.optHemSweep1.Tag = "1"
        '
        'tabPocket
        '
        Me.tabPocket.AutoScroll = True
        Me.tabPocket.Controls.Add(Me.GroupControl1)
        Me.tabPocket.Controls.Add(Me.GroupControl33)
        Me.tabPocket.ImageOptions.Image = CType(resources.GetObject("tabPocket.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPocket.Name = "tabPocket"
        Me.tabPocket.Size = New System.Drawing.Size(787, 706)
        Me.tabPocket.Text = "Pocket"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl61)
        Me.GroupControl1.Location = New System.Drawing.Point(17, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(346, 567)
        Me.GroupControl1.TabIndex = 143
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
        Me.XtraScrollableControl61.Size = New System.Drawing.Size(342, 542)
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
        Me.cmbPktWidth1.Location = New System.Drawing.Point(257, 56)
        Me.cmbPktWidth1.Name = "cmbPktWidth1"
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth1.Properties.DropDownRows = 15
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktWidth1.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth1.TabIndex = 29
        Me.cmbPktWidth1.Tag = "1"
        '
        'cmbPktHeight1
        '
        Me.cmbPktHeight1.Enabled = False
        Me.cmbPktHeight1.Location = New System.Drawing.Point(181, 56)
        Me.cmbPktHeight1.Name = "cmbPktHeight1"
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight1.Properties.DropDownRows = 15
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktHeight1.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktHeight1.TabIndex = 28
        Me.cmbPktHeight1.Tag = "1"
        '
        'LabelControl114
        '
        Me.LabelControl114.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl114.Appearance.Options.UseFont = True
        Me.LabelControl114.Location = New System.Drawing.Point(270, 13)
        Me.LabelControl114.Name = "LabelControl114"
        Me.LabelControl114.Size = New System.Drawing.Size(44, 16)
        Me.LabelControl114.TabIndex = 30
        Me.LabelControl114.Text = "Width:"
        '
        'LabelControl115
        '
        Me.LabelControl115.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LabelControl115.Appearance.Options.UseFont = True
        Me.LabelControl115.Location = New System.Drawing.Point(190, 13)
        Me.LabelControl115.Name = "LabelControl115"
        Me.LabelControl115.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl115.TabIndex = 31
        Me.LabelControl115.Text = "Height:"
        '
        'cmbPocket1
        '
        Me.cmbPocket1.Location = New System.Drawing.Point(18, 56)
        Me.cmbPocket1.Name = "cmbPocket1"
        CType(Me.cmbPocket1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPocket1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket1.Properties.DropDownRows = 25
        Me.cmbPocket1.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket1.TabIndex = 20
        Me.cmbPocket1.Tag = "1"
        '
        'cmbPktWidth2
        '
        Me.cmbPktWidth2.Enabled = False
        Me.cmbPktWidth2.Location = New System.Drawing.Point(257, 119)
        Me.cmbPktWidth2.Name = "cmbPktWidth2"
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktWidth2.Properties.DropDownRows = 15
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktWidth2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbPktWidth2.Size = New System.Drawing.Size(63, 22)
        Me.cmbPktWidth2.TabIndex = 34
        Me.cmbPktWidth2.Tag = "2"
        '
        'cmbPktHeight2
        '
        Me.cmbPktHeight2.Enabled = False
        Me.cmbPktHeight2.Location = New System.Drawing.Point(181, 119)
        Me.cmbPktHeight2.Name = "cmbPktHeight2"
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktHeight2.Properties.DropDownRows = 15
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktHeight2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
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
        CType(Me.cmbPocket8.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket8.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPocket8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket8.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPocket8.Properties.DropDownRows = 25
        Me.cmbPocket8.Size = New System.Drawing.Size(148, 22)
        Me.cmbPocket8.TabIndex = 56
        Me.cmbPocket8.Tag = "8"
        '
        'cmbPocket2
        '
        Me.cmbPocket2.Location = New System.Drawing.Point(18, 119)
        Me.cmbPocket2.Name = "cmbPocket2"
        CType(Me.cmbPocket2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPocket2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPocket2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbPocket2.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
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
        Me.cmbPktWidth3.Location = New System.Drawing.Point(257, 182)
        Me.cmbPktWidth3.Name = "cmbPktWidth3"
        CType(Me.cmbPktWidth3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbPktWidth3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        CType(Me.cmbPktWidth3.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
    End Sub

End Class
