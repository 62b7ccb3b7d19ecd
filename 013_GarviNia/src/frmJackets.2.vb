Imports System.Data.SqlServerCe
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Partial Public Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        Me.optClosure5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure5.Properties.RadioGroupIndex = 1
        Me.optClosure5.Size = New System.Drawing.Size(144, 20)
        Me.optClosure5.TabIndex = 8
        Me.optClosure5.TabStop = False
        Me.optClosure5.Tag = "5"
        '
        'optClosure3
        '
        Me.optClosure3.Location = New System.Drawing.Point(9, 121)
        Me.optClosure3.Name = "optClosure3"
        Me.optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure3.Properties.Appearance.Options.UseFont = True
        Me.optClosure3.Properties.Caption = "Front Zipper"
        Me.optClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure3.Properties.RadioGroupIndex = 1
        Me.optClosure3.Size = New System.Drawing.Size(144, 20)
        Me.optClosure3.TabIndex = 6
        Me.optClosure3.TabStop = False
        Me.optClosure3.Tag = "3"
        '
        'optClosure15
        '
        Me.optClosure15.Location = New System.Drawing.Point(8, 151)
        Me.optClosure15.Name = "optClosure15"
        Me.optClosure15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClosure15.Properties.Appearance.Options.UseFont = True
        Me.optClosure15.Properties.Caption = "Front Opening"
        Me.optClosure15.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optClosure15.Properties.RadioGroupIndex = 1
        Me.optClosure15.Size = New System.Drawing.Size(144, 20)
        Me.optClosure15.TabIndex = 135
        Me.optClosure15.TabStop = False
        Me.optClosure15.Tag = "15"
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl52)
        Me.grpYokes.Location = New System.Drawing.Point(738, 13)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(128, 328)
        Me.grpYokes.TabIndex = 141
        Me.grpYokes.Text = "Yoke"
        '
        'XtraScrollableControl52
        '
        Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl52.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl52.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam5)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam3)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl52.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl52.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl52.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
        Me.XtraScrollableControl52.Size = New System.Drawing.Size(124, 303)
        Me.XtraScrollableControl52.TabIndex = 0
        '
        'LabelControl93
        '
        Me.LabelControl93.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl93.Appearance.Options.UseBackColor = True
        Me.LabelControl93.Appearance.Options.UseFont = True
        Me.LabelControl93.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl93.Location = New System.Drawing.Point(11, 59)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl93.TabIndex = 26
        '
        'LabelControl99
        '
        Me.LabelControl99.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl99.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl99.Appearance.Options.UseBackColor = True
        Me.LabelControl99.Appearance.Options.UseFont = True
        Me.LabelControl99.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl99.Location = New System.Drawing.Point(9, 202)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl99.TabIndex = 27
        '
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(10, 265)
        Me.optYokeStyle3.Name = "optYokeStyle3"
        Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle3.Properties.Caption = "Vee"
        Me.optYokeStyle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle3.Properties.RadioGroupIndex = 1
        Me.optYokeStyle3.Size = New System.Drawing.Size(77, 20)
        Me.optYokeStyle3.TabIndex = 25
        Me.optYokeStyle3.TabStop = False
        Me.optYokeStyle3.Tag = "3"
        '
        'optYokeSeam5
        '
        Me.optYokeSeam5.Enabled = False
        Me.optYokeSeam5.Location = New System.Drawing.Point(10, 173)
        Me.optYokeSeam5.Name = "optYokeSeam5"
        Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam5.Properties.Caption = "Tuxedo"
        Me.optYokeSeam5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam5.Properties.RadioGroupIndex = 2
        Me.optYokeSeam5.Size = New System.Drawing.Size(91, 20)
        Me.optYokeSeam5.TabIndex = 22
        Me.optYokeSeam5.TabStop = False
        Me.optYokeSeam5.Tag = "5"
        '
        'optYokeSeam4
        '
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(10, 148)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(91, 20)
        Me.optYokeSeam4.TabIndex = 22
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        '
        'optYokeSeam3
        '
        Me.optYokeSeam3.Enabled = False
        Me.optYokeSeam3.Location = New System.Drawing.Point(10, 123)
        Me.optYokeSeam3.Name = "optYokeSeam3"
        Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam3.Properties.Caption = "Chest"
        Me.optYokeSeam3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam3.Properties.RadioGroupIndex = 2
        Me.optYokeSeam3.Size = New System.Drawing.Size(91, 20)
        Me.optYokeSeam3.TabIndex = 22
        Me.optYokeSeam3.TabStop = False
        Me.optYokeSeam3.Tag = "3"
        '
        'optYokeSeam2
        '
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(10, 98)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(91, 20)
        Me.optYokeSeam2.TabIndex = 21
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(10, 240)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(77, 20)
        Me.optYokeStyle2.TabIndex = 24
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        '
        'optYokeSeam1
        '
        Me.optYokeSeam1.EditValue = True
        Me.optYokeSeam1.Enabled = False
        Me.optYokeSeam1.Location = New System.Drawing.Point(10, 73)
        Me.optYokeSeam1.Name = "optYokeSeam1"
        Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam1.Properties.Caption = "Armscye"
        Me.optYokeSeam1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam1.Properties.RadioGroupIndex = 2
        Me.optYokeSeam1.Size = New System.Drawing.Size(91, 20)
        Me.optYokeSeam1.TabIndex = 20
        Me.optYokeSeam1.Tag = "1"
        '
        'optYokeStyle1
        '
        Me.optYokeStyle1.EditValue = True
        Me.optYokeStyle1.Enabled = False
        Me.optYokeStyle1.Location = New System.Drawing.Point(10, 215)
        Me.optYokeStyle1.Name = "optYokeStyle1"
        Me.optYokeStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle1.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle1.Properties.Caption = "Straight"
        Me.optYokeStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle1.Properties.RadioGroupIndex = 1
        Me.optYokeStyle1.Size = New System.Drawing.Size(77, 20)
        Me.optYokeStyle1.TabIndex = 23
        Me.optYokeStyle1.Tag = "1"
        '
        'chkBYoke
        '
        Me.chkBYoke.Enabled = False
        Me.chkBYoke.Location = New System.Drawing.Point(10, 30)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(101, 20)
        Me.chkBYoke.TabIndex = 19
        '
        'chkFYoke
        '
        Me.chkFYoke.Enabled = False
        Me.chkFYoke.Location = New System.Drawing.Point(10, 5)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFYoke.Properties.Appearance.Options.UseFont = True
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(101, 20)
        Me.chkFYoke.TabIndex = 8
        '
        'grpSideseam
        '
        Me.grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSideseam.Appearance.Options.UseBackColor = True
        Me.grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSideseam.AppearanceCaption.Options.UseFont = True
        Me.grpSideseam.Controls.Add(Me.XtraScrollableControl6)
        Me.grpSideseam.Location = New System.Drawing.Point(566, 478)
        Me.grpSideseam.Name = "grpSideseam"
        Me.grpSideseam.Size = New System.Drawing.Size(159, 91)
        Me.grpSideseam.TabIndex = 136
        Me.grpSideseam.Text = "Waist Fit"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl6.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(155, 66)
        Me.XtraScrollableControl6.TabIndex = 0
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Location = New System.Drawing.Point(7, 32)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Unfitted"
        Me.optWaistFit2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(88, 20)
        Me.optWaistFit2.TabIndex = 1
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Location = New System.Drawing.Point(7, 5)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(86, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.Tag = "1"
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl12.Appearance.Options.UseBackColor = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.XtraScrollableControl59)
        Me.GroupControl12.Location = New System.Drawing.Point(740, 354)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(126, 194)
        Me.GroupControl12.TabIndex = 25
        Me.GroupControl12.Text = "Length"
        '
        'XtraScrollableControl59
        '
        Me.XtraScrollableControl59.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl59.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength6)
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength5)
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength4)
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength3)
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength2)
        Me.XtraScrollableControl59.Controls.Add(Me.optSheathLength1)
        Me.XtraScrollableControl59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl59.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl59.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl59.Name = "XtraScrollableControl59"
        Me.XtraScrollableControl59.Size = New System.Drawing.Size(122, 169)
        Me.XtraScrollableControl59.TabIndex = 0
        '
        'optSheathLength6
        '
        Me.optSheathLength6.Location = New System.Drawing.Point(9, 133)
        Me.optSheathLength6.Name = "optSheathLength6"
        Me.optSheathLength6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength6.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength6.Properties.Caption = "Floor"
        Me.optSheathLength6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength6.Properties.RadioGroupIndex = 1
        Me.optSheathLength6.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength6.TabIndex = 5
        Me.optSheathLength6.TabStop = False
        Me.optSheathLength6.Tag = "6"
        '
        'optSheathLength5
        '
        Me.optSheathLength5.Location = New System.Drawing.Point(9, 108)
        Me.optSheathLength5.Name = "optSheathLength5"
        Me.optSheathLength5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength5.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength5.Properties.Caption = "Maxi"
        Me.optSheathLength5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength5.Properties.RadioGroupIndex = 1
        Me.optSheathLength5.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength5.TabIndex = 4
        Me.optSheathLength5.TabStop = False
        Me.optSheathLength5.Tag = "5"
        '
        'optSheathLength4
        '
        Me.optSheathLength4.Location = New System.Drawing.Point(9, 83)
        Me.optSheathLength4.Name = "optSheathLength4"
        Me.optSheathLength4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength4.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength4.Properties.Caption = "Midi"
        Me.optSheathLength4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength4.Properties.RadioGroupIndex = 1
        Me.optSheathLength4.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength4.TabIndex = 3
        Me.optSheathLength4.TabStop = False
        Me.optSheathLength4.Tag = "4"
        '
        'optSheathLength3
        '
        Me.optSheathLength3.Location = New System.Drawing.Point(9, 58)
        Me.optSheathLength3.Name = "optSheathLength3"
        Me.optSheathLength3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength3.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength3.Properties.Caption = "Knee"
        Me.optSheathLength3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength3.Properties.RadioGroupIndex = 1
        Me.optSheathLength3.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength3.TabIndex = 2
        Me.optSheathLength3.TabStop = False
        Me.optSheathLength3.Tag = "3"
        '
        'optSheathLength2
        '
        Me.optSheathLength2.Location = New System.Drawing.Point(9, 33)
        Me.optSheathLength2.Name = "optSheathLength2"
        Me.optSheathLength2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength2.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength2.Properties.Caption = "Mini"
        Me.optSheathLength2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength2.Properties.RadioGroupIndex = 1
        Me.optSheathLength2.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength2.TabIndex = 1
        Me.optSheathLength2.TabStop = False
        Me.optSheathLength2.Tag = "2"
        '
        'optSheathLength1
        '
        Me.optSheathLength1.EditValue = True
        Me.optSheathLength1.Location = New System.Drawing.Point(9, 8)
        Me.optSheathLength1.Name = "optSheathLength1"
        Me.optSheathLength1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSheathLength1.Properties.Appearance.Options.UseFont = True
        Me.optSheathLength1.Properties.Caption = "Short"
        Me.optSheathLength1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optSheathLength1.Properties.RadioGroupIndex = 1
        Me.optSheathLength1.Size = New System.Drawing.Size(75, 20)
        Me.optSheathLength1.TabIndex = 0
        Me.optSheathLength1.Tag = "1"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl48)
        Me.GroupControl3.Location = New System.Drawing.Point(740, 562)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(128, 100)
        Me.GroupControl3.TabIndex = 27
        Me.GroupControl3.Text = "Center Back"
        '
        'XtraScrollableControl48
        '
        Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl48.Controls.Add(Me.optCbBack2)
        Me.XtraScrollableControl48.Controls.Add(Me.optCbBack1)
        Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
        Me.XtraScrollableControl48.Size = New System.Drawing.Size(124, 75)
        Me.XtraScrollableControl48.TabIndex = 0
        '
        'optCbBack2
        '
        Me.optCbBack2.Location = New System.Drawing.Point(15, 39)
        Me.optCbBack2.Name = "optCbBack2"
        Me.optCbBack2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCbBack2.Properties.Appearance.Options.UseFont = True
        Me.optCbBack2.Properties.Caption = "Shaped"
        Me.optCbBack2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCbBack2.Properties.RadioGroupIndex = 1
        Me.optCbBack2.Size = New System.Drawing.Size(79, 20)
        Me.optCbBack2.TabIndex = 1
        Me.optCbBack2.TabStop = False
        Me.optCbBack2.Tag = "2"
        '
        'optCbBack1
        '
        Me.optCbBack1.EditValue = True
        Me.optCbBack1.Location = New System.Drawing.Point(14, 8)
        Me.optCbBack1.Name = "optCbBack1"
        Me.optCbBack1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCbBack1.Properties.Appearance.Options.UseFont = True
        Me.optCbBack1.Properties.Caption = "Straight"
        Me.optCbBack1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optCbBack1.Properties.RadioGroupIndex = 1
        Me.optCbBack1.Size = New System.Drawing.Size(79, 20)
        Me.optCbBack1.TabIndex = 0
        Me.optCbBack1.Tag = "1"
        '
        'tabDarts
        '
        Me.tabDarts.AutoScroll = True
        Me.tabDarts.Controls.Add(Me.optFDarts18)
        Me.tabDarts.Controls.Add(Me.grpBDartStyle)
        Me.tabDarts.Controls.Add(Me.grpFDartStyle)
        Me.tabDarts.Controls.Add(Me.grpUBDarts)
        Me.tabDarts.Controls.Add(Me.GroupControl7)
        Me.tabDarts.Controls.Add(Me.grpUFDarts)
        Me.tabDarts.Controls.Add(Me.GroupControl37)
        Me.tabDarts.Controls.Add(Me.GroupControl35)
        Me.tabDarts.Controls.Add(Me.GroupControl36)
        Me.tabDarts.Controls.Add(Me.GroupControl17)
        Me.tabDarts.Controls.Add(Me.GroupControl16)
        Me.tabDarts.ImageOptions.Image = CType(resources.GetObject("tabDarts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Size = New System.Drawing.Size(887, 706)
        Me.tabDarts.Text = "Darts"
        '
        'optFDarts18
        '
        Me.optFDarts18.Location = New System.Drawing.Point(429, 401)
        Me.optFDarts18.Name = "optFDarts18"
        Me.optFDarts18.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDarts18.Properties.Appearance.Options.UseFont = True
        Me.optFDarts18.Properties.Caption = "Intersecting Gathered"
        Me.optFDarts18.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDarts18.Properties.RadioGroupIndex = 1
        Me.optFDarts18.Size = New System.Drawing.Size(105, 20)
        Me.optFDarts18.TabIndex = 83
        Me.optFDarts18.TabStop = False
        Me.optFDarts18.Tag = "18"
        Me.optFDarts18.Visible = False
        '
        'grpBDartStyle
        '
        Me.grpBDartStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBDartStyle.Appearance.Options.UseBackColor = True
        Me.grpBDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBDartStyle.AppearanceCaption.Options.UseFont = True
        Me.grpBDartStyle.Controls.Add(Me.XtraScrollableControl60)
        Me.grpBDartStyle.Location = New System.Drawing.Point(212, 443)
        Me.grpBDartStyle.Name = "grpBDartStyle"
        Me.grpBDartStyle.Size = New System.Drawing.Size(171, 117)
        Me.grpBDartStyle.TabIndex = 82
        Me.grpBDartStyle.Text = "Back Dart Style"
        '
        'XtraScrollableControl60
        '
        Me.XtraScrollableControl60.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl60.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl60.Controls.Add(Me.optBDartStyle2)
        Me.XtraScrollableControl60.Controls.Add(Me.optBDartStyle1)
        Me.XtraScrollableControl60.Controls.Add(Me.optBDartStyle0)
        Me.XtraScrollableControl60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl60.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl60.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl60.Name = "XtraScrollableControl60"
        Me.XtraScrollableControl60.Size = New System.Drawing.Size(167, 92)
        Me.XtraScrollableControl60.TabIndex = 0
        '
        'optBDartStyle2
        '
        Me.optBDartStyle2.Location = New System.Drawing.Point(9, 56)
        Me.optBDartStyle2.Name = "optBDartStyle2"
        Me.optBDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle2.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle2.Properties.Caption = "Gathers"
        Me.optBDartStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDartStyle2.Properties.RadioGroupIndex = 1
        Me.optBDartStyle2.Size = New System.Drawing.Size(101, 20)
        Me.optBDartStyle2.TabIndex = 5
        Me.optBDartStyle2.TabStop = False
        Me.optBDartStyle2.Tag = "2"
        '
        'optBDartStyle1
        '
        Me.optBDartStyle1.Location = New System.Drawing.Point(8, 31)
        Me.optBDartStyle1.Name = "optBDartStyle1"
        Me.optBDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle1.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle1.Properties.Caption = "Curved"
        Me.optBDartStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDartStyle1.Properties.RadioGroupIndex = 1
        Me.optBDartStyle1.Size = New System.Drawing.Size(105, 20)
        Me.optBDartStyle1.TabIndex = 4
        Me.optBDartStyle1.TabStop = False
        Me.optBDartStyle1.Tag = "1"
        '
        'optBDartStyle0
        '
        Me.optBDartStyle0.EditValue = True
        Me.optBDartStyle0.Location = New System.Drawing.Point(9, 6)
        Me.optBDartStyle0.Name = "optBDartStyle0"
        Me.optBDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle0.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle0.Properties.Caption = "Straight"
        Me.optBDartStyle0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDartStyle0.Properties.RadioGroupIndex = 1
        Me.optBDartStyle0.Size = New System.Drawing.Size(105, 20)
        Me.optBDartStyle0.TabIndex = 3
        Me.optBDartStyle0.Tag = "0"
        '
        'grpFDartStyle
        '
        Me.grpFDartStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpFDartStyle.Appearance.Options.UseBackColor = True
        Me.grpFDartStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFDartStyle.AppearanceCaption.Options.UseFont = True
        Me.grpFDartStyle.Controls.Add(Me.XtraScrollableControl8)
        Me.grpFDartStyle.Location = New System.Drawing.Point(22, 443)
        Me.grpFDartStyle.Name = "grpFDartStyle"
        Me.grpFDartStyle.Size = New System.Drawing.Size(178, 117)
        Me.grpFDartStyle.TabIndex = 81
        Me.grpFDartStyle.Text = "Front Dart Style"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.optFDartStyle2)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDartStyle1)
        Me.XtraScrollableControl8.Controls.Add(Me.optFDartStyle0)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(174, 92)
        Me.XtraScrollableControl8.TabIndex = 0
        '
        'optFDartStyle2
        '
        Me.optFDartStyle2.Location = New System.Drawing.Point(8, 56)
        Me.optFDartStyle2.Name = "optFDartStyle2"
        Me.optFDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle2.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle2.Properties.Caption = "Gathers"
        Me.optFDartStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDartStyle2.Properties.RadioGroupIndex = 1
        Me.optFDartStyle2.Size = New System.Drawing.Size(105, 20)
        Me.optFDartStyle2.TabIndex = 5
        Me.optFDartStyle2.TabStop = False
        Me.optFDartStyle2.Tag = "2"
        '
        'optFDartStyle1
        '
        Me.optFDartStyle1.Location = New System.Drawing.Point(9, 31)
        Me.optFDartStyle1.Name = "optFDartStyle1"
        Me.optFDartStyle1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle1.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle1.Properties.Caption = "Curved"
        Me.optFDartStyle1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDartStyle1.Properties.RadioGroupIndex = 1
        Me.optFDartStyle1.Size = New System.Drawing.Size(105, 20)
        Me.optFDartStyle1.TabIndex = 4
        Me.optFDartStyle1.TabStop = False
        Me.optFDartStyle1.Tag = "1"
        '
        'optFDartStyle0
        '
        Me.optFDartStyle0.EditValue = True
        Me.optFDartStyle0.Location = New System.Drawing.Point(9, 6)
        Me.optFDartStyle0.Name = "optFDartStyle0"
        Me.optFDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle0.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle0.Properties.Caption = "Straight"
        Me.optFDartStyle0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFDartStyle0.Properties.RadioGroupIndex = 1
        Me.optFDartStyle0.Size = New System.Drawing.Size(105, 20)
        Me.optFDartStyle0.TabIndex = 3
        Me.optFDartStyle0.Tag = "0"
        '
        'grpUBDarts
        '
        Me.grpUBDarts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpUBDarts.Appearance.Options.UseBackColor = True
        Me.grpUBDarts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUBDarts.AppearanceCaption.Options.UseFont = True
        Me.grpUBDarts.Controls.Add(Me.XtraScrollableControl9)
        Me.grpUBDarts.Location = New System.Drawing.Point(212, 13)
        Me.grpUBDarts.Name = "grpUBDarts"
        Me.grpUBDarts.Size = New System.Drawing.Size(171, 311)
        Me.grpUBDarts.TabIndex = 76
        Me.grpUBDarts.Text = "Back Darts"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts8)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts4)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts9)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts3)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts7)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts6)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts5)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts2)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts1)
        Me.XtraScrollableControl9.Controls.Add(Me.optBDarts0)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(167, 286)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optBDarts8
        '
        Me.optBDarts8.Location = New System.Drawing.Point(8, 240)
        Me.optBDarts8.Name = "optBDarts8"
        Me.optBDarts8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts8.Properties.Appearance.Options.UseFont = True
        Me.optBDarts8.Properties.Caption = "Princess Panel"
        Me.optBDarts8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts8.Properties.RadioGroupIndex = 1
        Me.optBDarts8.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts8.TabIndex = 9
        Me.optBDarts8.TabStop = False
        Me.optBDarts8.Tag = "8"
        '
        'optBDarts4
        '
        Me.optBDarts4.Location = New System.Drawing.Point(8, 136)
        Me.optBDarts4.Name = "optBDarts4"
        Me.optBDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBDarts4.Properties.Caption = "Center Back"
        Me.optBDarts4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts4.Properties.RadioGroupIndex = 1
        Me.optBDarts4.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts4.TabIndex = 8
        Me.optBDarts4.TabStop = False
        Me.optBDarts4.Tag = "4"
        '
        'optBDarts9
        '
        Me.optBDarts9.Location = New System.Drawing.Point(8, 110)
        Me.optBDarts9.Name = "optBDarts9"
        Me.optBDarts9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts9.Properties.Appearance.Options.UseFont = True
        Me.optBDarts9.Properties.Caption = "Armscye Unsewn"
        Me.optBDarts9.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts9.Properties.RadioGroupIndex = 1
        Me.optBDarts9.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts9.TabIndex = 7
        Me.optBDarts9.TabStop = False
        Me.optBDarts9.Tag = "9"
        '
        'optBDarts3
        '
        Me.optBDarts3.Location = New System.Drawing.Point(8, 84)
        Me.optBDarts3.Name = "optBDarts3"
        Me.optBDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBDarts3.Properties.Caption = "Armscye"
        Me.optBDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts3.Properties.RadioGroupIndex = 1
        Me.optBDarts3.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts3.TabIndex = 6
        Me.optBDarts3.TabStop = False
        Me.optBDarts3.Tag = "3"
        '
        'optBDarts7
        '
        Me.optBDarts7.Location = New System.Drawing.Point(8, 214)
        Me.optBDarts7.Name = "optBDarts7"
        Me.optBDarts7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts7.Properties.Appearance.Options.UseFont = True
        Me.optBDarts7.Properties.Caption = "Neckline Princess"
        Me.optBDarts7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts7.Properties.RadioGroupIndex = 1
        Me.optBDarts7.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts7.TabIndex = 5
        Me.optBDarts7.TabStop = False
        Me.optBDarts7.Tag = "7"
        '
        'optBDarts6
        '
        Me.optBDarts6.Location = New System.Drawing.Point(8, 188)
        Me.optBDarts6.Name = "optBDarts6"
        Me.optBDarts6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts6.Properties.Appearance.Options.UseFont = True
        Me.optBDarts6.Properties.Caption = "Armscye Princess"
        Me.optBDarts6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts6.Properties.RadioGroupIndex = 1
        Me.optBDarts6.Size = New System.Drawing.Size(156, 20)
        Me.optBDarts6.TabIndex = 4
        Me.optBDarts6.TabStop = False
        Me.optBDarts6.Tag = "6"
        '
        'optBDarts5
        '
        Me.optBDarts5.Location = New System.Drawing.Point(8, 162)
        Me.optBDarts5.Name = "optBDarts5"
        Me.optBDarts5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDarts5.Properties.Appearance.Options.UseFont = True
        Me.optBDarts5.Properties.Caption = "Shoulder Princess"
        Me.optBDarts5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBDarts5.Properties.RadioGroupIndex = 1
        Me.optBDarts5.Size = New System.Drawing.Size(156, 20)
    End Sub

End Class
