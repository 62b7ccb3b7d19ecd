Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Me.optWaist12.Properties.Caption = "Side Wedge"
        Me.optWaist12.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaist12.Properties.RadioGroupIndex = 1
        Me.optWaist12.Size = New System.Drawing.Size(98, 19)
        Me.optWaist12.TabIndex = 10
        Me.optWaist12.TabStop = False
        Me.optWaist12.Tag = "12"
        Me.optWaist12.Visible = False
        Me.GroupControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl11.Appearance.Options.UseBackColor = True
        Me.GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl11.AppearanceCaption.Options.UseFont = True
        Me.GroupControl11.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl11.Location = New System.Drawing.Point(491, 375)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(131, 233)
        Me.GroupControl11.TabIndex = 54
        Me.GroupControl11.Text = "Skort Shape"
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl9.Controls.Add(Me.chkSkort)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape6)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape5)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape4)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape3)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape2)
        Me.XtraScrollableControl9.Controls.Add(Me.optWrapShape1)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(127, 208)
        Me.XtraScrollableControl9.TabIndex = 0
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(12, 39)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(87, 2)
        Me.LabelControl3.TabIndex = 20
        Me.chkSkort.Location = New System.Drawing.Point(8, 8)
        Me.chkSkort.Name = "chkSkort"
        Me.chkSkort.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSkort.Properties.Appearance.Options.UseFont = True
        Me.chkSkort.Properties.Caption = "Skort Panel"
        Me.chkSkort.Size = New System.Drawing.Size(103, 20)
        Me.chkSkort.TabIndex = 19
        Me.optWrapShape6.Enabled = False
        Me.optWrapShape6.Location = New System.Drawing.Point(18, 175)
        Me.optWrapShape6.Name = "optWrapShape6"
        Me.optWrapShape6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape6.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape6.Properties.Caption = "Petal"
        Me.optWrapShape6.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape6.Properties.RadioGroupIndex = 1
        Me.optWrapShape6.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape6.TabIndex = 2
        Me.optWrapShape6.TabStop = False
        Me.optWrapShape6.Tag = "6"
        Me.optWrapShape5.Enabled = False
        Me.optWrapShape5.Location = New System.Drawing.Point(18, 150)
        Me.optWrapShape5.Name = "optWrapShape5"
        Me.optWrapShape5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape5.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape5.Properties.Caption = "Scalloped"
        Me.optWrapShape5.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape5.Properties.RadioGroupIndex = 1
        Me.optWrapShape5.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape5.TabIndex = 2
        Me.optWrapShape5.TabStop = False
        Me.optWrapShape5.Tag = "5"
        Me.optWrapShape4.Enabled = False
        Me.optWrapShape4.Location = New System.Drawing.Point(18, 125)
        Me.optWrapShape4.Name = "optWrapShape4"
        Me.optWrapShape4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape4.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape4.Properties.Caption = "Curved"
        Me.optWrapShape4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape4.Properties.RadioGroupIndex = 1
        Me.optWrapShape4.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape4.TabIndex = 2
        Me.optWrapShape4.TabStop = False
        Me.optWrapShape4.Tag = "4"
        Me.optWrapShape3.Enabled = False
        Me.optWrapShape3.Location = New System.Drawing.Point(17, 100)
        Me.optWrapShape3.Name = "optWrapShape3"
        Me.optWrapShape3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape3.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape3.Properties.Caption = "Rounded"
        Me.optWrapShape3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape3.Properties.RadioGroupIndex = 1
        Me.optWrapShape3.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape3.TabIndex = 2
        Me.optWrapShape3.TabStop = False
        Me.optWrapShape3.Tag = "3"
        Me.optWrapShape2.Enabled = False
        Me.optWrapShape2.Location = New System.Drawing.Point(17, 75)
        Me.optWrapShape2.Name = "optWrapShape2"
        Me.optWrapShape2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape2.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape2.Properties.Caption = "Diagonal"
        Me.optWrapShape2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape2.Properties.RadioGroupIndex = 1
        Me.optWrapShape2.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape2.TabIndex = 1
        Me.optWrapShape2.TabStop = False
        Me.optWrapShape2.Tag = "2"
        Me.optWrapShape1.EditValue = True
        Me.optWrapShape1.Enabled = False
        Me.optWrapShape1.Location = New System.Drawing.Point(17, 50)
        Me.optWrapShape1.Name = "optWrapShape1"
        Me.optWrapShape1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWrapShape1.Properties.Appearance.Options.UseFont = True
        Me.optWrapShape1.Properties.Caption = "Straight"
        Me.optWrapShape1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWrapShape1.Properties.RadioGroupIndex = 1
        Me.optWrapShape1.Size = New System.Drawing.Size(90, 20)
        Me.optWrapShape1.TabIndex = 0
        Me.optWrapShape1.Tag = "1"
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl59)
        Me.GroupControl12.Location = New System.Drawing.Point(491, 188)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(131, 168)
        Me.GroupControl12.TabIndex = 52
        Me.GroupControl12.Text = "Pant Length"
        Me.XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl59.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl59.Controls.Add(Me.optPantLength5)
        Me.XtraScrollableControl59.Controls.Add(Me.optPantLength4)
        Me.XtraScrollableControl59.Controls.Add(Me.optPantLength3)
        Me.XtraScrollableControl59.Controls.Add(Me.optPantLength2)
        Me.XtraScrollableControl59.Controls.Add(Me.optPantLength1)
        Me.XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl59.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl59.Name = "XtraScrollableControl59"
        Me.XtraScrollableControl59.Size = New System.Drawing.Size(127, 143)
        Me.XtraScrollableControl59.TabIndex = 0
        Me.optPantLength5.EditValue = True
        Me.optPantLength5.Location = New System.Drawing.Point(16, 110)
        Me.optPantLength5.Name = "optPantLength5"
        Me.optPantLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength5.Properties.Appearance.Options.UseFont = True
        Me.optPantLength5.Properties.Caption = "Pant"
        Me.optPantLength5.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength5.Properties.RadioGroupIndex = 1
        Me.optPantLength5.Size = New System.Drawing.Size(81, 20)
        Me.optPantLength5.TabIndex = 4
        Me.optPantLength5.Tag = "5"
        Me.optPantLength4.Location = New System.Drawing.Point(16, 85)
        Me.optPantLength4.Name = "optPantLength4"
        Me.optPantLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength4.Properties.Appearance.Options.UseFont = True
        Me.optPantLength4.Properties.Caption = "Capri"
        Me.optPantLength4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength4.Properties.RadioGroupIndex = 1
        Me.optPantLength4.Size = New System.Drawing.Size(81, 20)
        Me.optPantLength4.TabIndex = 3
        Me.optPantLength4.TabStop = False
        Me.optPantLength4.Tag = "4"
        Me.optPantLength3.Location = New System.Drawing.Point(16, 60)
        Me.optPantLength3.Name = "optPantLength3"
        Me.optPantLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength3.Properties.Appearance.Options.UseFont = True
        Me.optPantLength3.Properties.Caption = "Knee"
        Me.optPantLength3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength3.Properties.RadioGroupIndex = 1
        Me.optPantLength3.Size = New System.Drawing.Size(81, 20)
        Me.optPantLength3.TabIndex = 2
        Me.optPantLength3.TabStop = False
        Me.optPantLength3.Tag = "3"
        Me.optPantLength2.Location = New System.Drawing.Point(16, 35)
        Me.optPantLength2.Name = "optPantLength2"
        Me.optPantLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength2.Properties.Appearance.Options.UseFont = True
        Me.optPantLength2.Properties.Caption = "Bermuda"
        Me.optPantLength2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength2.Properties.RadioGroupIndex = 1
        Me.optPantLength2.Size = New System.Drawing.Size(81, 20)
        Me.optPantLength2.TabIndex = 1
        Me.optPantLength2.TabStop = False
        Me.optPantLength2.Tag = "2"
        Me.optPantLength1.Location = New System.Drawing.Point(16, 10)
        Me.optPantLength1.Name = "optPantLength1"
        Me.optPantLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPantLength1.Properties.Appearance.Options.UseFont = True
        Me.optPantLength1.Properties.Caption = "Shorts"
        Me.optPantLength1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optPantLength1.Properties.RadioGroupIndex = 1
        Me.optPantLength1.Size = New System.Drawing.Size(81, 20)
        Me.optPantLength1.TabIndex = 0
        Me.optPantLength1.TabStop = False
        Me.optPantLength1.Tag = "1"
        Me.grpBCrotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBCrotch.Appearance.Options.UseBackColor = True
        Me.grpBCrotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBCrotch.AppearanceCaption.Options.UseFont = True
        Me.grpBCrotch.Controls.Add(Me.XtraScrollableControl44)
        Me.grpBCrotch.Location = New System.Drawing.Point(184, 558)
        Me.grpBCrotch.Name = "grpBCrotch"
        Me.grpBCrotch.Size = New System.Drawing.Size(134, 98)
        Me.grpBCrotch.TabIndex = 51
        Me.grpBCrotch.Text = "Crotch"
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.chkPantGusset)
        Me.XtraScrollableControl44.Controls.Add(Me.chkWildCut)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(130, 73)
        Me.XtraScrollableControl44.TabIndex = 0
        Me.chkPantGusset.Location = New System.Drawing.Point(7, 38)
        Me.chkPantGusset.Name = "chkPantGusset"
        Me.chkPantGusset.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPantGusset.Properties.Appearance.Options.UseFont = True
        Me.chkPantGusset.Properties.Caption = "Gusset"
        Me.chkPantGusset.Size = New System.Drawing.Size(91, 20)
        Me.chkPantGusset.TabIndex = 21
        Me.chkWildCut.Location = New System.Drawing.Point(7, 6)
        Me.chkWildCut.Name = "chkWildCut"
        Me.chkWildCut.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWildCut.Properties.Appearance.Options.UseFont = True
        Me.chkWildCut.Properties.Caption = "Wild Cut"
        Me.chkWildCut.Size = New System.Drawing.Size(91, 20)
        Me.chkWildCut.TabIndex = 5
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl8.Location = New System.Drawing.Point(184, 7)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(134, 135)
        Me.GroupControl8.TabIndex = 50
        Me.GroupControl8.Text = "Dart Style"
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optLDarts4)
        Me.XtraScrollableControl3.Controls.Add(Me.optLDarts3)
        Me.XtraScrollableControl3.Controls.Add(Me.optLDarts2)
        Me.XtraScrollableControl3.Controls.Add(Me.optLDarts1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(130, 110)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.optLDarts4.Location = New System.Drawing.Point(9, 81)
        Me.optLDarts4.Name = "optLDarts4"
        Me.optLDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLDarts4.Properties.Appearance.Options.UseFont = True
        Me.optLDarts4.Properties.Caption = "Princess"
        Me.optLDarts4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLDarts4.Properties.RadioGroupIndex = 1
        Me.optLDarts4.Size = New System.Drawing.Size(121, 20)
        Me.optLDarts4.TabIndex = 3
        Me.optLDarts4.TabStop = False
        Me.optLDarts4.Tag = "4"
        Me.optLDarts3.Location = New System.Drawing.Point(9, 56)
        Me.optLDarts3.Name = "optLDarts3"
        Me.optLDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLDarts3.Properties.Appearance.Options.UseFont = True
        Me.optLDarts3.Properties.Caption = "Box Pleats"
        Me.optLDarts3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLDarts3.Properties.RadioGroupIndex = 1
        Me.optLDarts3.Size = New System.Drawing.Size(121, 20)
        Me.optLDarts3.TabIndex = 3
        Me.optLDarts3.TabStop = False
        Me.optLDarts3.Tag = "3"
        Me.optLDarts2.Location = New System.Drawing.Point(9, 31)
        Me.optLDarts2.Name = "optLDarts2"
        Me.optLDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLDarts2.Properties.Appearance.Options.UseFont = True
        Me.optLDarts2.Properties.Caption = "Trouser Pleats"
        Me.optLDarts2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLDarts2.Properties.RadioGroupIndex = 1
        Me.optLDarts2.Size = New System.Drawing.Size(121, 20)
        Me.optLDarts2.TabIndex = 2
        Me.optLDarts2.TabStop = False
        Me.optLDarts2.Tag = "2"
        Me.optLDarts1.EditValue = True
        Me.optLDarts1.Location = New System.Drawing.Point(9, 3)
        Me.optLDarts1.Name = "optLDarts1"
        Me.optLDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLDarts1.Properties.Appearance.Options.UseFont = True
        Me.optLDarts1.Properties.Caption = "Darts"
        Me.optLDarts1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLDarts1.Properties.RadioGroupIndex = 1
        Me.optLDarts1.Size = New System.Drawing.Size(121, 20)
        Me.optLDarts1.TabIndex = 1
        Me.optLDarts1.Tag = "1"
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl51)
        Me.GroupControl6.Location = New System.Drawing.Point(184, 298)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(134, 115)
        Me.GroupControl6.TabIndex = 49
        Me.GroupControl6.Text = "Back Darts"
        Me.XtraScrollableControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl51.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts3)
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts2)
        Me.XtraScrollableControl51.Controls.Add(Me.optBWaistDarts1)
        Me.XtraScrollableControl51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl51.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl51.Name = "XtraScrollableControl51"
        Me.XtraScrollableControl51.Size = New System.Drawing.Size(130, 90)
        Me.XtraScrollableControl51.TabIndex = 0
        Me.optBWaistDarts3.Location = New System.Drawing.Point(9, 57)
        Me.optBWaistDarts3.Name = "optBWaistDarts3"
        Me.optBWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts3.Properties.Caption = "3 Darts"
        Me.optBWaistDarts3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts3.TabIndex = 2
        Me.optBWaistDarts3.TabStop = False
        Me.optBWaistDarts3.Tag = "3"
        Me.optBWaistDarts2.EditValue = True
        Me.optBWaistDarts2.Location = New System.Drawing.Point(9, 32)
        Me.optBWaistDarts2.Name = "optBWaistDarts2"
        Me.optBWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts2.Properties.Caption = "2 Darts"
        Me.optBWaistDarts2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts2.TabIndex = 1
        Me.optBWaistDarts2.Tag = "2"
        Me.optBWaistDarts1.Location = New System.Drawing.Point(9, 7)
        Me.optBWaistDarts1.Name = "optBWaistDarts1"
        Me.optBWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBWaistDarts1.Properties.Caption = "1 Dart"
        Me.optBWaistDarts1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optBWaistDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optBWaistDarts1.TabIndex = 0
        Me.optBWaistDarts1.TabStop = False
        Me.optBWaistDarts1.Tag = "1"
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl52)
        Me.GroupControl7.Location = New System.Drawing.Point(184, 150)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(134, 140)
        Me.GroupControl7.TabIndex = 48
        Me.GroupControl7.Text = "Front Darts"
        Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts0)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts3)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts2)
        Me.XtraScrollableControl52.Controls.Add(Me.optFWaistDarts1)
        Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl52.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
        Me.XtraScrollableControl52.Size = New System.Drawing.Size(130, 115)
        Me.XtraScrollableControl52.TabIndex = 0
        Me.optFWaistDarts0.Location = New System.Drawing.Point(9, 8)
        Me.optFWaistDarts0.Name = "optFWaistDarts0"
        Me.optFWaistDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts0.Properties.Caption = "0 Darts"
        Me.optFWaistDarts0.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts0.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts0.TabIndex = 3
        Me.optFWaistDarts0.TabStop = False
        Me.optFWaistDarts0.Tag = "0"
        Me.optFWaistDarts3.Location = New System.Drawing.Point(9, 83)
        Me.optFWaistDarts3.Name = "optFWaistDarts3"
        Me.optFWaistDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts3.Properties.Caption = "3 Darts"
        Me.optFWaistDarts3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts3.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts3.TabIndex = 2
        Me.optFWaistDarts3.TabStop = False
        Me.optFWaistDarts3.Tag = "3"
        Me.optFWaistDarts2.EditValue = True
        Me.optFWaistDarts2.Location = New System.Drawing.Point(9, 58)
        Me.optFWaistDarts2.Name = "optFWaistDarts2"
        Me.optFWaistDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts2.Properties.Caption = "2 Darts"
        Me.optFWaistDarts2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts2.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts2.TabIndex = 1
        Me.optFWaistDarts2.Tag = "2"
        Me.optFWaistDarts1.Location = New System.Drawing.Point(9, 33)
        Me.optFWaistDarts1.Name = "optFWaistDarts1"
        Me.optFWaistDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFWaistDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFWaistDarts1.Properties.Caption = "1 Dart"
        Me.optFWaistDarts1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFWaistDarts1.Properties.RadioGroupIndex = 1
        Me.optFWaistDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optFWaistDarts1.TabIndex = 0
        Me.optFWaistDarts1.TabStop = False
        Me.optFWaistDarts1.Tag = "1"
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl5.Location = New System.Drawing.Point(491, 7)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(131, 165)
        Me.GroupControl5.TabIndex = 47
        Me.GroupControl5.Text = "Pant Leg Style"
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optLegCut5)
        Me.XtraScrollableControl4.Controls.Add(Me.optLegCut4)
        Me.XtraScrollableControl4.Controls.Add(Me.optLegCut3)
        Me.XtraScrollableControl4.Controls.Add(Me.optLegCut2)
        Me.XtraScrollableControl4.Controls.Add(Me.optLegCut1)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(127, 140)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.optLegCut5.Location = New System.Drawing.Point(16, 108)
        Me.optLegCut5.Name = "optLegCut5"
        Me.optLegCut5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegCut5.Properties.Appearance.Options.UseFont = True
        Me.optLegCut5.Properties.Caption = "Boot Cut"
        Me.optLegCut5.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLegCut5.Properties.RadioGroupIndex = 1
        Me.optLegCut5.Size = New System.Drawing.Size(89, 20)
        Me.optLegCut5.TabIndex = 7
        Me.optLegCut5.TabStop = False
        Me.optLegCut5.Tag = "5"
        Me.optLegCut4.Location = New System.Drawing.Point(16, 83)
        Me.optLegCut4.Name = "optLegCut4"
        Me.optLegCut4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegCut4.Properties.Appearance.Options.UseFont = True
        Me.optLegCut4.Properties.Caption = "Straight"
        Me.optLegCut4.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLegCut4.Properties.RadioGroupIndex = 1
        Me.optLegCut4.Size = New System.Drawing.Size(89, 20)
        Me.optLegCut4.TabIndex = 6
        Me.optLegCut4.TabStop = False
        Me.optLegCut4.Tag = "4"
        Me.optLegCut3.Location = New System.Drawing.Point(16, 58)
        Me.optLegCut3.Name = "optLegCut3"
        Me.optLegCut3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegCut3.Properties.Appearance.Options.UseFont = True
        Me.optLegCut3.Properties.Caption = "Flared"
        Me.optLegCut3.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLegCut3.Properties.RadioGroupIndex = 1
        Me.optLegCut3.Size = New System.Drawing.Size(89, 20)
        Me.optLegCut3.TabIndex = 2
        Me.optLegCut3.TabStop = False
        Me.optLegCut3.Tag = "3"
        Me.optLegCut2.Location = New System.Drawing.Point(16, 33)
        Me.optLegCut2.Name = "optLegCut2"
        Me.optLegCut2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegCut2.Properties.Appearance.Options.UseFont = True
        Me.optLegCut2.Properties.Caption = "Tapered"
        Me.optLegCut2.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLegCut2.Properties.RadioGroupIndex = 1
        Me.optLegCut2.Size = New System.Drawing.Size(89, 20)
        Me.optLegCut2.TabIndex = 1
        Me.optLegCut2.TabStop = False
        Me.optLegCut2.Tag = "2"
        Me.optLegCut1.EditValue = True
        Me.optLegCut1.Location = New System.Drawing.Point(16, 8)
        Me.optLegCut1.Name = "optLegCut1"
        Me.optLegCut1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegCut1.Properties.Appearance.Options.UseFont = True
        Me.optLegCut1.Properties.Caption = "Slim Cut"
        Me.optLegCut1.Properties.CheckStyle = CType((-1), DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLegCut1.Properties.RadioGroupIndex = 1
        Me.optLegCut1.Size = New System.Drawing.Size(89, 20)
        Me.optLegCut1.TabIndex = 0
        Me.optLegCut1.Tag = "1"
        Me.XtraTabPage4.AutoScroll = True
        Me.XtraTabPage4.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage4.Controls.Add(Me.optLPocket4)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl33)
        Me.XtraTabPage4.ImageOptions.Image = CType(resources.GetObject("XtraTabPage4.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(757, 806)
        Me.XtraTabPage4.Text = "Pocket"
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl61)
        Me.GroupControl1.Location = New System.Drawing.Point(13, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(346, 562)
        Me.GroupControl1.TabIndex = 144
        Me.GroupControl1.Text = "Applied Pockets"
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
        Me.XtraScrollableControl61.Size = New System.Drawing.Size(342, 537)
        Me.XtraScrollableControl61.TabIndex = 0
        Me.LabelControl113.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl113.Appearance.Options.UseFont = True
        Me.LabelControl113.Location = New System.Drawing.Point(18, 31)
        Me.LabelControl113.Name = "LabelControl113"
        Me.LabelControl113.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl113.TabIndex = 31
        Me.LabelControl113.Text = "Pocket 1:"
        Me.cmbPktWidth1.Enabled = False
        Me.cmbPktWidth1.Location = New System.Drawing.Point(248, 50)
        Me.cmbPktWidth1.Name = "cmbPktWidth1"
        Me.cmbPktWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmbPktHeight1.Enabled = False
        Me.cmbPktHeight1.Location = New System.Drawing.Point(172, 50)
        Me.cmbPktHeight1.Name = "cmbPktHeight1"
        Me.cmbPktHeight1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPktHeight1.Properties.Appearance.Options.UseFont = True
    End Sub
End Class
