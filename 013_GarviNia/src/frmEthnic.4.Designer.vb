Partial Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthnic))
        Me.optBDartStyle1.TabStop = False
        Me.optBDartStyle1.Tag = "1"
        Me.optBDartStyle0.EditValue = True
        Me.optBDartStyle0.Location = New System.Drawing.Point(9, 6)
        Me.optBDartStyle0.Name = "optBDartStyle0"
        Me.optBDartStyle0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBDartStyle0.Properties.Appearance.Options.UseFont = True
        Me.optBDartStyle0.Properties.Caption = "Straight"
        Me.optBDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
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
        Me.grpFDartStyle.Controls.Add(Me.XtraScrollableControl9)
        Me.grpFDartStyle.Location = New System.Drawing.Point(666, 277)
        Me.grpFDartStyle.Name = "grpFDartStyle"
        Me.grpFDartStyle.Size = New System.Drawing.Size(178, 117)
        Me.grpFDartStyle.TabIndex = 65
        Me.grpFDartStyle.Text = "Front Dart Style"
        Me.grpFDartStyle.Visible = False
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.optFDartStyle2)
        Me.XtraScrollableControl9.Controls.Add(Me.optFDartStyle1)
        Me.XtraScrollableControl9.Controls.Add(Me.optFDartStyle0)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(174, 92)
        Me.XtraScrollableControl9.TabIndex = 0
        '
        'optFDartStyle2
        '
        Me.optFDartStyle2.Location = New System.Drawing.Point(8, 56)
        Me.optFDartStyle2.Name = "optFDartStyle2"
        Me.optFDartStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFDartStyle2.Properties.Appearance.Options.UseFont = True
        Me.optFDartStyle2.Properties.Caption = "Gathers"
        Me.optFDartStyle2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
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
        Me.optFDartStyle1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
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
        Me.optFDartStyle0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
        Me.optFDartStyle0.Properties.RadioGroupIndex = 1
        Me.optFDartStyle0.Size = New System.Drawing.Size(105, 20)
        Me.optFDartStyle0.TabIndex = 3
        Me.optFDartStyle0.Tag = "0"
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl10.Appearance.Options.UseFont = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.lstFrontDarts)
        Me.GroupControl10.Location = New System.Drawing.Point(21, 18)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(170, 245)
        Me.GroupControl10.TabIndex = 367
        Me.GroupControl10.Text = "Front Darts"
        '
        'lstFrontDarts
        '
        Me.lstFrontDarts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFrontDarts.Appearance.Options.UseFont = True
        Me.lstFrontDarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFrontDarts.ImageList = Me.imgStyles
        Me.lstFrontDarts.Location = New System.Drawing.Point(2, 23)
        Me.lstFrontDarts.Name = "lstFrontDarts"
        Me.lstFrontDarts.Size = New System.Drawing.Size(166, 220)
        Me.lstFrontDarts.TabIndex = 361
        '
        'GroupControl37
        '
        Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl37.Appearance.Options.UseBackColor = True
        Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl37.AppearanceCaption.Options.UseFont = True
        Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        Me.GroupControl37.Location = New System.Drawing.Point(209, 145)
        Me.GroupControl37.Name = "GroupControl37"
        Me.GroupControl37.Size = New System.Drawing.Size(200, 107)
        Me.GroupControl37.TabIndex = 63
        Me.GroupControl37.Text = "Dart Position"
        '
        'XtraScrollableControl36
        '
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmbDartPtHorz)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbDartPtVert)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl49)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl50)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(196, 82)
        Me.XtraScrollableControl36.TabIndex = 0
        '
        'cmbDartPtHorz
        '
        Me.cmbDartPtHorz.Location = New System.Drawing.Point(121, 43)
        Me.cmbDartPtHorz.Name = "cmbDartPtHorz"
        Me.cmbDartPtHorz.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartPtHorz.Properties.Appearance.Options.UseFont = True
        Me.cmbDartPtHorz.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartPtHorz.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartPtHorz.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartPtHorz.Properties.DropDownRows = 15
        Me.cmbDartPtHorz.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartPtHorz.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDartPtHorz.Size = New System.Drawing.Size(63, 22)
        Me.cmbDartPtHorz.TabIndex = 35
        '
        'cmbDartPtVert
        '
        Me.cmbDartPtVert.Location = New System.Drawing.Point(121, 12)
        Me.cmbDartPtVert.Name = "cmbDartPtVert"
        Me.cmbDartPtVert.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartPtVert.Properties.Appearance.Options.UseFont = True
        Me.cmbDartPtVert.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartPtVert.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartPtVert.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartPtVert.Properties.DropDownRows = 15
        Me.cmbDartPtVert.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartPtVert.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDartPtVert.Size = New System.Drawing.Size(63, 22)
        Me.cmbDartPtVert.TabIndex = 34
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(17, 46)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl49.TabIndex = 29
        Me.LabelControl49.Text = "Dart Pt Horz:"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(17, 15)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl50.TabIndex = 28
        Me.LabelControl50.Text = "Dart Pt Vert:"
        '
        'GroupControl35
        '
        Me.GroupControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl35.Appearance.Options.UseBackColor = True
        Me.GroupControl35.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl35.AppearanceCaption.Options.UseFont = True
        Me.GroupControl35.Controls.Add(Me.XtraScrollableControl34)
        Me.GroupControl35.Location = New System.Drawing.Point(207, 18)
        Me.GroupControl35.Name = "GroupControl35"
        Me.GroupControl35.Size = New System.Drawing.Size(202, 107)
        Me.GroupControl35.TabIndex = 62
        Me.GroupControl35.Text = "Dart Size"
        '
        'XtraScrollableControl34
        '
        Me.XtraScrollableControl34.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl34.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl34.Controls.Add(Me.cmbBustCupAdj)
        Me.XtraScrollableControl34.Controls.Add(Me.cmbDartOverride)
        Me.XtraScrollableControl34.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl34.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl34.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl34.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl34.Name = "XtraScrollableControl34"
        Me.XtraScrollableControl34.Size = New System.Drawing.Size(198, 82)
        Me.XtraScrollableControl34.TabIndex = 0
        '
        'cmbBustCupAdj
        '
        Me.cmbBustCupAdj.Location = New System.Drawing.Point(123, 43)
        Me.cmbBustCupAdj.Name = "cmbBustCupAdj"
        Me.cmbBustCupAdj.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBustCupAdj.Properties.Appearance.Options.UseFont = True
        Me.cmbBustCupAdj.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBustCupAdj.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBustCupAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBustCupAdj.Properties.DropDownRows = 15
        Me.cmbBustCupAdj.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBustCupAdj.Size = New System.Drawing.Size(63, 22)
        Me.cmbBustCupAdj.TabIndex = 327
        Me.cmbBustCupAdj.TabStop = False
        '
        'cmbDartOverride
        '
        Me.cmbDartOverride.Location = New System.Drawing.Point(123, 12)
        Me.cmbDartOverride.Name = "cmbDartOverride"
        Me.cmbDartOverride.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDartOverride.Properties.Appearance.Options.UseFont = True
        Me.cmbDartOverride.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbDartOverride.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartOverride.Properties.DropDownRows = 15
        Me.cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDartOverride.Size = New System.Drawing.Size(63, 22)
        Me.cmbDartOverride.TabIndex = 35
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(14, 45)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "Bust Cup Adj.:"
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Location = New System.Drawing.Point(14, 15)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(94, 16)
        Me.LabelControl45.TabIndex = 29
        Me.LabelControl45.Text = "Dart Override:"
        '
        'GroupControl36
        '
        Me.GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl36.Appearance.Options.UseBackColor = True
        Me.GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl36.AppearanceCaption.Options.UseFont = True
        Me.GroupControl36.Controls.Add(Me.XtraScrollableControl35)
        Me.GroupControl36.Location = New System.Drawing.Point(209, 277)
        Me.GroupControl36.Name = "GroupControl36"
        Me.GroupControl36.Size = New System.Drawing.Size(200, 106)
        Me.GroupControl36.TabIndex = 61
        Me.GroupControl36.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBShoulderDartLen)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl102)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl35.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
        Me.XtraScrollableControl35.Size = New System.Drawing.Size(196, 81)
        Me.XtraScrollableControl35.TabIndex = 0
        '
        'cmbBShoulderDartLen
        '
        Me.cmbBShoulderDartLen.Location = New System.Drawing.Point(121, 44)
        Me.cmbBShoulderDartLen.Name = "cmbBShoulderDartLen"
        Me.cmbBShoulderDartLen.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBShoulderDartLen.Properties.Appearance.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBShoulderDartLen.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBShoulderDartLen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBShoulderDartLen.Properties.DropDownRows = 15
        Me.cmbBShoulderDartLen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBShoulderDartLen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBShoulderDartLen.Size = New System.Drawing.Size(63, 22)
        Me.cmbBShoulderDartLen.TabIndex = 34
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(15, 47)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl47.TabIndex = 28
        Me.LabelControl47.Text = "Back Dart:"
        '
        'LabelControl102
        '
        Me.LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl102.Appearance.Options.UseFont = True
        Me.LabelControl102.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl102.TabIndex = 23
        Me.LabelControl102.Text = "Front Dart:"
        '
        'cmbFUDartLength
        '
        Me.cmbFUDartLength.Location = New System.Drawing.Point(121, 10)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFUDartLength.Properties.DropDownRows = 15
        Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFUDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbFUDartLength.TabIndex = 22
        '
        'tabSleeve
        '
        Me.tabSleeve.AutoScroll = True
        Me.tabSleeve.Controls.Add(Me.grpSlvPlacket)
        Me.tabSleeve.Controls.Add(Me.GroupControl2)
        Me.tabSleeve.Controls.Add(Me.GroupControl49)
        Me.tabSleeve.Controls.Add(Me.GroupControl26)
        Me.tabSleeve.Controls.Add(Me.grpSlvCap)
        Me.tabSleeve.Controls.Add(Me.grpSlvSettings)
        Me.tabSleeve.Controls.Add(Me.grpSlvLength)
        Me.tabSleeve.Controls.Add(Me.grpSlvHemShape)
        Me.tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        Me.tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(1078, 706)
        Me.tabSleeve.Text = "Sleeve"
        '
        'grpSlvPlacket
        '
        Me.grpSlvPlacket.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvPlacket.Appearance.Options.UseBackColor = True
        Me.grpSlvPlacket.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvPlacket.AppearanceCaption.Options.UseFont = True
        Me.grpSlvPlacket.Controls.Add(Me.XtraScrollableControl23)
        Me.grpSlvPlacket.Location = New System.Drawing.Point(390, 317)
        Me.grpSlvPlacket.Name = "grpSlvPlacket"
        Me.grpSlvPlacket.Size = New System.Drawing.Size(125, 148)
        Me.grpSlvPlacket.TabIndex = 368
        Me.grpSlvPlacket.Text = "Plackets"
        '
        'XtraScrollableControl23
        '
        Me.XtraScrollableControl23.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl23.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket3)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket2)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket1)
        Me.XtraScrollableControl23.Controls.Add(Me.optPlacket0)
        Me.XtraScrollableControl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl23.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl23.Name = "XtraScrollableControl23"
        Me.XtraScrollableControl23.Size = New System.Drawing.Size(121, 123)
        Me.XtraScrollableControl23.TabIndex = 0
        '
        'optPlacket3
        '
        Me.optPlacket3.Enabled = False
        Me.optPlacket3.Location = New System.Drawing.Point(10, 83)
        Me.optPlacket3.Name = "optPlacket3"
        Me.optPlacket3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket3.Properties.Appearance.Options.UseFont = True
        Me.optPlacket3.Properties.Caption = "Facing"
        Me.optPlacket3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
        Me.optPlacket3.Properties.RadioGroupIndex = 1
        Me.optPlacket3.Size = New System.Drawing.Size(100, 20)
        Me.optPlacket3.TabIndex = 3
        Me.optPlacket3.TabStop = False
        Me.optPlacket3.Tag = "3"
        '
        'optPlacket2
        '
        Me.optPlacket2.Enabled = False
        Me.optPlacket2.Location = New System.Drawing.Point(10, 57)
        Me.optPlacket2.Name = "optPlacket2"
        Me.optPlacket2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket2.Properties.Appearance.Options.UseFont = True
        Me.optPlacket2.Properties.Caption = "Bias Bound"
        Me.optPlacket2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
        Me.optPlacket2.Properties.RadioGroupIndex = 1
        Me.optPlacket2.Size = New System.Drawing.Size(109, 20)
        Me.optPlacket2.TabIndex = 2
        Me.optPlacket2.TabStop = False
        Me.optPlacket2.Tag = "2"
        '
        'optPlacket1
        '
        Me.optPlacket1.Enabled = False
        Me.optPlacket1.Location = New System.Drawing.Point(11, 32)
        Me.optPlacket1.Name = "optPlacket1"
        Me.optPlacket1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket1.Properties.Appearance.Options.UseFont = True
        Me.optPlacket1.Properties.Caption = "Tailored"
        Me.optPlacket1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
        Me.optPlacket1.Properties.RadioGroupIndex = 1
        Me.optPlacket1.Size = New System.Drawing.Size(109, 20)
        Me.optPlacket1.TabIndex = 1
        Me.optPlacket1.TabStop = False
        Me.optPlacket1.Tag = "1"
        '
        'optPlacket0
        '
        Me.optPlacket0.EditValue = True
        Me.optPlacket0.Location = New System.Drawing.Point(10, 7)
        Me.optPlacket0.Name = "optPlacket0"
        Me.optPlacket0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacket0.Properties.Appearance.Options.UseFont = True
        Me.optPlacket0.Properties.Caption = "No Placket"
        Me.optPlacket0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio01
        Me.optPlacket0.Properties.RadioGroupIndex = 1
        Me.optPlacket0.Size = New System.Drawing.Size(109, 20)
        Me.optPlacket0.TabIndex = 0
        Me.optPlacket0.Tag = "0"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.lstSleeveTreatment)
        Me.GroupControl2.Location = New System.Drawing.Point(206, 6)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(166, 391)
        Me.GroupControl2.TabIndex = 367
        Me.GroupControl2.Text = "Sleeve Treatment"
        '
        'lstSleeveTreatment
        '
        Me.lstSleeveTreatment.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveTreatment.Appearance.Options.UseFont = True
        Me.lstSleeveTreatment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveTreatment.ImageList = Me.imgStyles
        Me.lstSleeveTreatment.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveTreatment.Name = "lstSleeveTreatment"
        Me.lstSleeveTreatment.Size = New System.Drawing.Size(162, 366)
        Me.lstSleeveTreatment.TabIndex = 361
        '
        'GroupControl49
        '
        Me.GroupControl49.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl49.Appearance.Options.UseFont = True
        Me.GroupControl49.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl49.AppearanceCaption.Options.UseFont = True
        Me.GroupControl49.Controls.Add(Me.lstCuffStyles)
        Me.GroupControl49.Location = New System.Drawing.Point(15, 408)
        Me.GroupControl49.Name = "GroupControl49"
        Me.GroupControl49.Size = New System.Drawing.Size(174, 240)
        Me.GroupControl49.TabIndex = 366
        Me.GroupControl49.Text = "Cuff Style"
        '
        'lstCuffStyles
        '
        Me.lstCuffStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCuffStyles.Appearance.Options.UseFont = True
        Me.lstCuffStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCuffStyles.ImageList = Me.imgStyles
        Me.lstCuffStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstCuffStyles.Name = "lstCuffStyles"
        Me.lstCuffStyles.Size = New System.Drawing.Size(170, 215)
        Me.lstCuffStyles.TabIndex = 361
        '
        'GroupControl26
        '
        Me.GroupControl26.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl26.Appearance.Options.UseFont = True
        Me.GroupControl26.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl26.AppearanceCaption.Options.UseFont = True
        Me.GroupControl26.Controls.Add(Me.lstSleeveStyles)
        Me.GroupControl26.Location = New System.Drawing.Point(13, 6)
        Me.GroupControl26.Name = "GroupControl26"
        Me.GroupControl26.Size = New System.Drawing.Size(176, 391)
        Me.GroupControl26.TabIndex = 362
        Me.GroupControl26.Text = "Sleeve Style"
        '
        'lstSleeveStyles
        '
        Me.lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveStyles.Appearance.Options.UseFont = True
        Me.lstSleeveStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveStyles.ImageList = Me.imgStyles
        Me.lstSleeveStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveStyles.Name = "lstSleeveStyles"
        Me.lstSleeveStyles.Size = New System.Drawing.Size(172, 366)
        Me.lstSleeveStyles.TabIndex = 361
        '
        'grpSlvCap
        '
        Me.grpSlvCap.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvCap.Appearance.Options.UseBackColor = True
        Me.grpSlvCap.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvCap.AppearanceCaption.Options.UseFont = True
        Me.grpSlvCap.Controls.Add(Me.XtraScrollableControl25)
        Me.grpSlvCap.Location = New System.Drawing.Point(531, 311)
        Me.grpSlvCap.Name = "grpSlvCap"
        Me.grpSlvCap.Size = New System.Drawing.Size(222, 189)
        Me.grpSlvCap.TabIndex = 26
        Me.grpSlvCap.Text = "Cap Settings"
        '
        'XtraScrollableControl25
        '
        Me.XtraScrollableControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl25.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapReset)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapUp)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapDown)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl25.Controls.Add(Me.lblCapEase)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveGathers)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveCapHeight)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl25.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl25.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl25.Name = "XtraScrollableControl25"
        Me.XtraScrollableControl25.Size = New System.Drawing.Size(218, 164)
        Me.XtraScrollableControl25.TabIndex = 0
        '
        'cmdCapReset
        '
        Me.cmdCapReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapReset.Appearance.Options.UseFont = True
        Me.cmdCapReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapReset.ImageOptions.Image = CType(resources.GetObject("cmdCapReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapReset.Location = New System.Drawing.Point(164, 5)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(32, 32)
        Me.cmdCapReset.TabIndex = 41
        '
        'cmdCapUp
        '
        Me.cmdCapUp.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapUp.Appearance.Options.UseFont = True
        Me.cmdCapUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapUp.ImageOptions.Image = CType(resources.GetObject("cmdCapUp.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapUp.Location = New System.Drawing.Point(133, 49)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapUp.TabIndex = 40
        '
        'cmdCapDown
        '
        Me.cmdCapDown.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapDown.Appearance.Options.UseFont = True
        Me.cmdCapDown.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapDown.ImageOptions.Image = CType(resources.GetObject("cmdCapDown.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapDown.Location = New System.Drawing.Point(101, 49)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapDown.TabIndex = 39
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(44, 83)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl14.TabIndex = 38
        '
        'lblCapEase
        '
        Me.lblCapEase.BackColor = System.Drawing.Color.FloralWhite
        Me.lblCapEase.CharacterOnly = False
        Me.lblCapEase.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblCapEase.EnterKey = False
        Me.lblCapEase.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapEase.Location = New System.Drawing.Point(101, 13)
        Me.lblCapEase.Mandatory = False
        Me.lblCapEase.MandatoryColor = System.Drawing.Color.Empty
        Me.lblCapEase.Name = "lblCapEase"
        Me.lblCapEase.NumericOnly = True
        Me.lblCapEase.ReadOnly = True
        Me.lblCapEase.ReplaceApostrophe = False
        Me.lblCapEase.ReplaceChar = False
        Me.lblCapEase.ReplacePeriod = False
        Me.lblCapEase.SelectAllText = False
        Me.lblCapEase.Size = New System.Drawing.Size(55, 24)
        Me.lblCapEase.TabIndex = 37
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(20, 17)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        '
        'cmbSleeveGathers
        '
        Me.cmbSleeveGathers.Enabled = False
        Me.cmbSleeveGathers.Location = New System.Drawing.Point(123, 128)
        Me.cmbSleeveGathers.Name = "cmbSleeveGathers"
        Me.cmbSleeveGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveGathers.Properties.DropDownRows = 15
        Me.cmbSleeveGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveGathers.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveGathers.TabIndex = 35
        '
        'cmbSleeveCapHeight
        '
        Me.cmbSleeveCapHeight.Enabled = False
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(123, 96)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCapHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCapHeight.Properties.DropDownRows = 15
        Me.cmbSleeveCapHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCapHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveCapHeight.TabIndex = 34
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(20, 132)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl11.TabIndex = 29
        Me.LabelControl11.Text = "Gather Ratio:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(20, 100)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        '
        'grpSlvSettings
        '
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(531, 6)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(222, 293)
        Me.grpSlvSettings.TabIndex = 24
        Me.grpSlvSettings.Text = "Settings"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
    End Sub

End Class
