Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart3()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocker))
    Me.cmdFIApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdFIApply.AppearanceHovered.Options.UseFont = True
    Me.cmdFIApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdFIApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdFIApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdFIApply.AppearancePressed.Options.UseFont = True
    Me.cmdFIApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdFIApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdFIApply.ImageOptions.Image = CType(resources.GetObject("cmdFIApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdFIApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdFIApply.Location = New System.Drawing.Point(40, 73)
    Me.cmdFIApply.Name = "cmdFIApply"
    Me.cmdFIApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdFIApply.TabIndex = 396
    Me.cmdFIApply.Text = "Apply"
    '
    'cboFIColorEdit
    '
    Me.cboFIColorEdit.EditValue = System.Drawing.Color.Empty
    Me.cboFIColorEdit.Location = New System.Drawing.Point(15, 17)
    Me.cboFIColorEdit.Name = "cboFIColorEdit"
    Me.cboFIColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboFIColorEdit.Properties.Appearance.Options.UseFont = True
    Me.cboFIColorEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboFIColorEdit.Properties.AppearanceDropDown.Options.UseFont = True
    Me.cboFIColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboFIColorEdit.Properties.ShowSystemColors = False
    Me.cboFIColorEdit.Size = New System.Drawing.Size(148, 22)
    Me.cboFIColorEdit.TabIndex = 291
    '
    'LabelControl15
    '
    Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl15.Appearance.Options.UseBackColor = True
    Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl15.Location = New System.Drawing.Point(31, 56)
    Me.LabelControl15.Name = "LabelControl15"
    Me.LabelControl15.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl15.TabIndex = 110
    '
    'fraMD
    '
    Me.fraMD.Appearance.BackColor = System.Drawing.Color.White
    Me.fraMD.Appearance.Options.UseBackColor = True
    Me.fraMD.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.fraMD.AppearanceCaption.Options.UseFont = True
    Me.fraMD.Controls.Add(Me.XtraScrollableControl27)
    Me.fraMD.Location = New System.Drawing.Point(1155, 313)
    Me.fraMD.Name = "fraMD"
    Me.fraMD.Size = New System.Drawing.Size(179, 189)
    Me.fraMD.TabIndex = 204
    Me.fraMD.Text = "Move Dart Point"
    Me.fraMD.Visible = False
    '
    'XtraScrollableControl27
    '
    Me.XtraScrollableControl27.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl27.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl27.Controls.Add(Me.cmdMDApply)
    Me.XtraScrollableControl27.Controls.Add(Me.lblMDUnits)
    Me.XtraScrollableControl27.Controls.Add(Me.Label29)
    Me.XtraScrollableControl27.Controls.Add(Me.txtMD)
    Me.XtraScrollableControl27.Controls.Add(Me.LabelControl30)
    Me.XtraScrollableControl27.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl27.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl27.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl27.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl27.Name = "XtraScrollableControl27"
    Me.XtraScrollableControl27.Size = New System.Drawing.Size(175, 164)
    Me.XtraScrollableControl27.TabIndex = 0
    '
    'cmdMDApply
    '
    Me.cmdMDApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdMDApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMDApply.Appearance.Options.UseBackColor = True
    Me.cmdMDApply.Appearance.Options.UseFont = True
    Me.cmdMDApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdMDApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdMDApply.AppearanceHovered.Options.UseFont = True
    Me.cmdMDApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdMDApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdMDApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdMDApply.AppearancePressed.Options.UseFont = True
    Me.cmdMDApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdMDApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdMDApply.ImageOptions.Image = CType(resources.GetObject("cmdMDApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdMDApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdMDApply.Location = New System.Drawing.Point(37, 101)
    Me.cmdMDApply.Name = "cmdMDApply"
    Me.cmdMDApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdMDApply.TabIndex = 396
    Me.cmdMDApply.Text = "Apply"
    '
    'lblMDUnits
    '
    Me.lblMDUnits.AutoSize = True
    Me.lblMDUnits.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.lblMDUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblMDUnits.Location = New System.Drawing.Point(111, 47)
    Me.lblMDUnits.Name = "lblMDUnits"
    Me.lblMDUnits.Size = New System.Drawing.Size(26, 16)
    Me.lblMDUnits.TabIndex = 113
    Me.lblMDUnits.Text = "ins"
    '
    'Label29
    '
    Me.Label29.AutoSize = True
    Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label29.Location = New System.Drawing.Point(17, 11)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(65, 16)
    Me.Label29.TabIndex = 112
    Me.Label29.Text = "Distance"
    '
    'txtMD
    '
    Me.txtMD.AcceptsReturn = True
    Me.txtMD.CharacterOnly = False
    Me.txtMD.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtMD.EnterKey = False
    Me.txtMD.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.txtMD.Location = New System.Drawing.Point(47, 44)
    Me.txtMD.Mandatory = False
    Me.txtMD.MandatoryColor = System.Drawing.Color.Empty
    Me.txtMD.Name = "txtMD"
    Me.txtMD.NumericOnly = True
    Me.txtMD.ReplaceApostrophe = False
    Me.txtMD.ReplaceChar = False
    Me.txtMD.ReplacePeriod = False
    Me.txtMD.SelectAllText = False
    Me.txtMD.Size = New System.Drawing.Size(58, 23)
    Me.txtMD.TabIndex = 111
    Me.txtMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LabelControl30
    '
    Me.LabelControl30.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl30.Appearance.Options.UseBackColor = True
    Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl30.Location = New System.Drawing.Point(28, 85)
    Me.LabelControl30.Name = "LabelControl30"
    Me.LabelControl30.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl30.TabIndex = 110
    '
    'fraSymSelect
    '
    Me.fraSymSelect.Appearance.BackColor = System.Drawing.Color.White
    Me.fraSymSelect.Appearance.Options.UseBackColor = True
    Me.fraSymSelect.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraSymSelect.AppearanceCaption.Options.UseFont = True
    Me.fraSymSelect.Controls.Add(Me.XtraScrollableControl42)
    Me.fraSymSelect.Location = New System.Drawing.Point(13, 260)
    Me.fraSymSelect.Name = "fraSymSelect"
    Me.fraSymSelect.Size = New System.Drawing.Size(201, 187)
    Me.fraSymSelect.TabIndex = 212
    Me.fraSymSelect.Text = "Select Symbol"
    Me.fraSymSelect.Visible = False
    '
    'XtraScrollableControl42
    '
    Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl42.Controls.Add(Me.cmdSymSelect)
    Me.XtraScrollableControl42.Controls.Add(Me.Label8)
    Me.XtraScrollableControl42.Controls.Add(Me.txtSymSelect)
    Me.XtraScrollableControl42.Controls.Add(Me.LabelControl44)
    Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
    Me.XtraScrollableControl42.Size = New System.Drawing.Size(197, 162)
    Me.XtraScrollableControl42.TabIndex = 0
    '
    'cmdSymSelect
    '
    Me.cmdSymSelect.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdSymSelect.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSymSelect.Appearance.Options.UseBackColor = True
    Me.cmdSymSelect.Appearance.Options.UseFont = True
    Me.cmdSymSelect.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdSymSelect.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdSymSelect.AppearanceHovered.Options.UseFont = True
    Me.cmdSymSelect.AppearanceHovered.Options.UseForeColor = True
    Me.cmdSymSelect.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdSymSelect.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdSymSelect.AppearancePressed.Options.UseFont = True
    Me.cmdSymSelect.AppearancePressed.Options.UseForeColor = True
    Me.cmdSymSelect.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdSymSelect.ImageOptions.Image = CType(resources.GetObject("cmdSymSelect.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdSymSelect.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdSymSelect.Location = New System.Drawing.Point(42, 106)
    Me.cmdSymSelect.Name = "cmdSymSelect"
    Me.cmdSymSelect.Size = New System.Drawing.Size(100, 40)
    Me.cmdSymSelect.TabIndex = 395
    Me.cmdSymSelect.Text = "Apply"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label8.Location = New System.Drawing.Point(12, 16)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(96, 16)
    Me.Label8.TabIndex = 112
    Me.Label8.Text = "Symbol Name"
    '
    'txtSymSelect
    '
    Me.txtSymSelect.AcceptsReturn = True
    Me.txtSymSelect.CharacterOnly = False
    Me.txtSymSelect.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtSymSelect.EnterKey = False
    Me.txtSymSelect.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSymSelect.Location = New System.Drawing.Point(16, 47)
    Me.txtSymSelect.Mandatory = False
    Me.txtSymSelect.MandatoryColor = System.Drawing.Color.Empty
    Me.txtSymSelect.Name = "txtSymSelect"
    Me.txtSymSelect.NumericOnly = False
    Me.txtSymSelect.ReplaceApostrophe = False
    Me.txtSymSelect.ReplaceChar = True
    Me.txtSymSelect.ReplacePeriod = False
    Me.txtSymSelect.SelectAllText = False
    Me.txtSymSelect.Size = New System.Drawing.Size(163, 23)
    Me.txtSymSelect.TabIndex = 111
    Me.txtSymSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'LabelControl44
    '
    Me.LabelControl44.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl44.Appearance.Options.UseBackColor = True
    Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl44.Location = New System.Drawing.Point(37, 90)
    Me.LabelControl44.Name = "LabelControl44"
    Me.LabelControl44.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl44.TabIndex = 110
    '
    'fraSG
    '
    Me.fraSG.Appearance.BackColor = System.Drawing.Color.White
    Me.fraSG.Appearance.Options.UseBackColor = True
    Me.fraSG.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraSG.AppearanceCaption.Options.UseFont = True
    Me.fraSG.Controls.Add(Me.XtraScrollableControl37)
    Me.fraSG.Location = New System.Drawing.Point(12, 717)
    Me.fraSG.Name = "fraSG"
    Me.fraSG.Size = New System.Drawing.Size(168, 161)
    Me.fraSG.TabIndex = 211
    Me.fraSG.Text = "Segment"
    Me.fraSG.Visible = False
    '
    'XtraScrollableControl37
    '
    Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl37.Controls.Add(Me.cmdSGApply)
    Me.XtraScrollableControl37.Controls.Add(Me.Label20)
    Me.XtraScrollableControl37.Controls.Add(Me.txtSG)
    Me.XtraScrollableControl37.Controls.Add(Me.LabelControl39)
    Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl37.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
    Me.XtraScrollableControl37.Size = New System.Drawing.Size(164, 136)
    Me.XtraScrollableControl37.TabIndex = 0
    '
    'cmdSGApply
    '
    Me.cmdSGApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdSGApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSGApply.Appearance.Options.UseBackColor = True
    Me.cmdSGApply.Appearance.Options.UseFont = True
    Me.cmdSGApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdSGApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdSGApply.AppearanceHovered.Options.UseFont = True
    Me.cmdSGApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdSGApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdSGApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdSGApply.AppearancePressed.Options.UseFont = True
    Me.cmdSGApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdSGApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdSGApply.ImageOptions.Image = CType(resources.GetObject("cmdSGApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdSGApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdSGApply.Location = New System.Drawing.Point(28, 79)
    Me.cmdSGApply.Name = "cmdSGApply"
    Me.cmdSGApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdSGApply.TabIndex = 396
    Me.cmdSGApply.Text = "Apply"
    '
    'Label20
    '
    Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label20.Location = New System.Drawing.Point(13, 16)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(80, 37)
    Me.Label20.TabIndex = 112
    Me.Label20.Text = "Number of Segments:"
    '
    'txtSG
    '
    Me.txtSG.CharacterOnly = False
    Me.txtSG.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtSG.EnterKey = False
    Me.txtSG.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSG.Location = New System.Drawing.Point(101, 21)
    Me.txtSG.Mandatory = False
    Me.txtSG.MandatoryColor = System.Drawing.Color.Empty
    Me.txtSG.Name = "txtSG"
    Me.txtSG.NumericOnly = True
    Me.txtSG.ReplaceApostrophe = False
    Me.txtSG.ReplaceChar = False
    Me.txtSG.ReplacePeriod = False
    Me.txtSG.SelectAllText = False
    Me.txtSG.Size = New System.Drawing.Size(43, 23)
    Me.txtSG.TabIndex = 111
    Me.txtSG.Text = "1"
    Me.txtSG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LabelControl39
    '
    Me.LabelControl39.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl39.Appearance.Options.UseBackColor = True
    Me.LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl39.Location = New System.Drawing.Point(22, 65)
    Me.LabelControl39.Name = "LabelControl39"
    Me.LabelControl39.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl39.TabIndex = 110
    '
    'fraRU
    '
    Me.fraRU.Appearance.BackColor = System.Drawing.Color.White
    Me.fraRU.Appearance.Options.UseBackColor = True
    Me.fraRU.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.fraRU.AppearanceCaption.Options.UseFont = True
    Me.fraRU.Controls.Add(Me.XtraScrollableControl23)
    Me.fraRU.Location = New System.Drawing.Point(8, 4)
    Me.fraRU.Name = "fraRU"
    Me.fraRU.Size = New System.Drawing.Size(188, 252)
    Me.fraRU.TabIndex = 214
    Me.fraRU.Text = "Rotate by Units"
    Me.fraRU.Visible = False
    '
    'XtraScrollableControl23
    '
    Me.XtraScrollableControl23.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl23.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl23.Controls.Add(Me.PictureEdit2)
    Me.XtraScrollableControl23.Controls.Add(Me.PictureEdit1)
    Me.XtraScrollableControl23.Controls.Add(Me.cmdRUApply)
    Me.XtraScrollableControl23.Controls.Add(Me.lblRUUnits)
    Me.XtraScrollableControl23.Controls.Add(Me.txtRU)
    Me.XtraScrollableControl23.Controls.Add(Me.optRUDirection1)
    Me.XtraScrollableControl23.Controls.Add(Me.optRUDirection0)
    Me.XtraScrollableControl23.Controls.Add(Me.LabelControl24)
    Me.XtraScrollableControl23.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl23.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl23.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl23.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl23.Name = "XtraScrollableControl23"
    Me.XtraScrollableControl23.Size = New System.Drawing.Size(184, 227)
    Me.XtraScrollableControl23.TabIndex = 0
    '
    'PictureEdit2
    '
    Me.PictureEdit2.EditValue = CType(resources.GetObject("PictureEdit2.EditValue"), Object)
    Me.PictureEdit2.Location = New System.Drawing.Point(131, 98)
    Me.PictureEdit2.Name = "PictureEdit2"
    Me.PictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.PictureEdit2.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
    Me.PictureEdit2.Size = New System.Drawing.Size(32, 32)
    Me.PictureEdit2.TabIndex = 398
    '
    'PictureEdit1
    '
    Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
    Me.PictureEdit1.Location = New System.Drawing.Point(131, 56)
    Me.PictureEdit1.Name = "PictureEdit1"
    Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
    Me.PictureEdit1.Size = New System.Drawing.Size(32, 32)
    Me.PictureEdit1.TabIndex = 397
    '
    'cmdRUApply
    '
    Me.cmdRUApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdRUApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdRUApply.Appearance.Options.UseBackColor = True
    Me.cmdRUApply.Appearance.Options.UseFont = True
    Me.cmdRUApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdRUApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdRUApply.AppearanceHovered.Options.UseFont = True
    Me.cmdRUApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdRUApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdRUApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdRUApply.AppearancePressed.Options.UseFont = True
    Me.cmdRUApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdRUApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdRUApply.ImageOptions.Image = CType(resources.GetObject("cmdRUApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdRUApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdRUApply.Location = New System.Drawing.Point(39, 171)
    Me.cmdRUApply.Name = "cmdRUApply"
    Me.cmdRUApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdRUApply.TabIndex = 396
    Me.cmdRUApply.Text = "Apply"
    '
    'lblRUUnits
    '
    Me.lblRUUnits.AutoSize = True
    Me.lblRUUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRUUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblRUUnits.Location = New System.Drawing.Point(110, 21)
    Me.lblRUUnits.Name = "lblRUUnits"
    Me.lblRUUnits.Size = New System.Drawing.Size(26, 16)
    Me.lblRUUnits.TabIndex = 118
    Me.lblRUUnits.Text = "ins"
    '
    'txtRU
    '
    Me.txtRU.AcceptsReturn = True
    Me.txtRU.CharacterOnly = False
    Me.txtRU.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtRU.EnterKey = False
    Me.txtRU.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRU.Location = New System.Drawing.Point(33, 17)
    Me.txtRU.Mandatory = False
    Me.txtRU.MandatoryColor = System.Drawing.Color.Empty
    Me.txtRU.Name = "txtRU"
    Me.txtRU.NumericOnly = True
    Me.txtRU.ReplaceApostrophe = False
    Me.txtRU.ReplaceChar = False
    Me.txtRU.ReplacePeriod = False
    Me.txtRU.SelectAllText = False
    Me.txtRU.Size = New System.Drawing.Size(64, 23)
    Me.txtRU.TabIndex = 117
    Me.txtRU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'optRUDirection1
    '
    Me.optRUDirection1.Location = New System.Drawing.Point(13, 105)
    Me.optRUDirection1.Name = "optRUDirection1"
    Me.optRUDirection1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optRUDirection1.Properties.Appearance.Options.UseFont = True
    Me.optRUDirection1.Properties.Caption = "Clockwise"
    Me.optRUDirection1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optRUDirection1.Properties.RadioGroupIndex = 1
    Me.optRUDirection1.Size = New System.Drawing.Size(112, 20)
    Me.optRUDirection1.TabIndex = 114
    Me.optRUDirection1.TabStop = False
    Me.optRUDirection1.Tag = "1"
    '
    'optRUDirection0
    '
    Me.optRUDirection0.Location = New System.Drawing.Point(14, 64)
    Me.optRUDirection0.Name = "optRUDirection0"
    Me.optRUDirection0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optRUDirection0.Properties.Appearance.Options.UseFont = True
    Me.optRUDirection0.Properties.Caption = "CtnClockwise"
    Me.optRUDirection0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.optRUDirection0.Properties.RadioGroupIndex = 1
    Me.optRUDirection0.Size = New System.Drawing.Size(126, 20)
    Me.optRUDirection0.TabIndex = 113
    Me.optRUDirection0.TabStop = False
    Me.optRUDirection0.Tag = "0"
    '
    'LabelControl24
    '
    Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl24.Appearance.Options.UseBackColor = True
    Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl24.Location = New System.Drawing.Point(31, 155)
    Me.LabelControl24.Name = "LabelControl24"
    Me.LabelControl24.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl24.TabIndex = 110
    '
    'fraMT
    '
    Me.fraMT.Appearance.BackColor = System.Drawing.Color.White
    Me.fraMT.Appearance.Options.UseBackColor = True
    Me.fraMT.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.fraMT.AppearanceCaption.Options.UseFont = True
    Me.fraMT.Controls.Add(Me.XtraScrollableControl7)
    Me.fraMT.Location = New System.Drawing.Point(972, 11)
    Me.fraMT.Name = "fraMT"
    Me.fraMT.Size = New System.Drawing.Size(171, 185)
    Me.fraMT.TabIndex = 218
    Me.fraMT.Text = "Mitre"
    '
    'XtraScrollableControl7
    '
    Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl7.Controls.Add(Me.cmdMTApply)
    Me.XtraScrollableControl7.Controls.Add(Me.Label58)
    Me.XtraScrollableControl7.Controls.Add(Me.Label57)
    Me.XtraScrollableControl7.Controls.Add(Me.txtMT0)
    Me.XtraScrollableControl7.Controls.Add(Me.txtMT1)
    Me.XtraScrollableControl7.Controls.Add(Me.LabelControl7)
    Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl7.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
    Me.XtraScrollableControl7.Size = New System.Drawing.Size(167, 160)
    Me.XtraScrollableControl7.TabIndex = 0
    '
    'cmdMTApply
    '
    Me.cmdMTApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdMTApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMTApply.Appearance.Options.UseBackColor = True
    Me.cmdMTApply.Appearance.Options.UseFont = True
    Me.cmdMTApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdMTApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdMTApply.AppearanceHovered.Options.UseFont = True
    Me.cmdMTApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdMTApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdMTApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdMTApply.AppearancePressed.Options.UseFont = True
    Me.cmdMTApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdMTApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdMTApply.ImageOptions.Image = CType(resources.GetObject("cmdMTApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdMTApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdMTApply.Location = New System.Drawing.Point(27, 102)
    Me.cmdMTApply.Name = "cmdMTApply"
    Me.cmdMTApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdMTApply.TabIndex = 396
    Me.cmdMTApply.Text = "Apply"
    '
    'Label58
    '
    Me.Label58.AutoSize = True
    Me.Label58.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label58.Location = New System.Drawing.Point(13, 49)
    Me.Label58.Name = "Label58"
    Me.Label58.Size = New System.Drawing.Size(78, 16)
    Me.Label58.TabIndex = 114
    Me.Label58.Text = "Distance 2"
    '
    'Label57
    '
    Me.Label57.AutoSize = True
    Me.Label57.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label57.Location = New System.Drawing.Point(13, 17)
    Me.Label57.Name = "Label57"
    Me.Label57.Size = New System.Drawing.Size(78, 16)
    Me.Label57.TabIndex = 113
    Me.Label57.Text = "Distance 1"
    '
    'txtMT0
    '
    Me.txtMT0.CharacterOnly = False
    Me.txtMT0.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtMT0.EnterKey = False
    Me.txtMT0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMT0.Location = New System.Drawing.Point(101, 13)
    Me.txtMT0.Mandatory = False
    Me.txtMT0.MandatoryColor = System.Drawing.Color.Empty
    Me.txtMT0.Name = "txtMT0"
    Me.txtMT0.NumericOnly = True
    Me.txtMT0.ReplaceApostrophe = False
    Me.txtMT0.ReplaceChar = False
    Me.txtMT0.ReplacePeriod = False
    Me.txtMT0.SelectAllText = False
    Me.txtMT0.Size = New System.Drawing.Size(47, 23)
    Me.txtMT0.TabIndex = 111
    Me.txtMT0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtMT1
    '
    Me.txtMT1.CharacterOnly = False
    Me.txtMT1.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtMT1.EnterKey = False
    Me.txtMT1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMT1.Location = New System.Drawing.Point(101, 46)
    Me.txtMT1.Mandatory = False
    Me.txtMT1.MandatoryColor = System.Drawing.Color.Empty
    Me.txtMT1.Name = "txtMT1"
    Me.txtMT1.NumericOnly = True
    Me.txtMT1.ReplaceApostrophe = False
    Me.txtMT1.ReplaceChar = False
    Me.txtMT1.ReplacePeriod = False
    Me.txtMT1.SelectAllText = False
    Me.txtMT1.Size = New System.Drawing.Size(47, 23)
    Me.txtMT1.TabIndex = 112
    Me.txtMT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LabelControl7
    '
    Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl7.Appearance.Options.UseBackColor = True
    Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl7.Location = New System.Drawing.Point(20, 86)
    Me.LabelControl7.Name = "LabelControl7"
    Me.LabelControl7.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl7.TabIndex = 110
    '
    'fraRN
    '
    Me.fraRN.Appearance.BackColor = System.Drawing.Color.White
    Me.fraRN.Appearance.Options.UseBackColor = True
    Me.fraRN.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.fraRN.AppearanceCaption.Options.UseFont = True
    Me.fraRN.Controls.Add(Me.XtraScrollableControl8)
    Me.fraRN.Location = New System.Drawing.Point(972, 212)
    Me.fraRN.Name = "fraRN"
    Me.fraRN.Size = New System.Drawing.Size(170, 201)
    Me.fraRN.TabIndex = 216
    Me.fraRN.Text = "Rounding"
    Me.fraRN.Visible = False
    '
    'XtraScrollableControl8
    '
    Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl8.Controls.Add(Me.cmdRNApply)
    Me.XtraScrollableControl8.Controls.Add(Me.Label56)
    Me.XtraScrollableControl8.Controls.Add(Me.txtRN)
    Me.XtraScrollableControl8.Controls.Add(Me.LabelControl9)
    Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl8.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
    Me.XtraScrollableControl8.Size = New System.Drawing.Size(166, 176)
    Me.XtraScrollableControl8.TabIndex = 0
    '
    'cmdRNApply
    '
    Me.cmdRNApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdRNApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdRNApply.Appearance.Options.UseBackColor = True
    Me.cmdRNApply.Appearance.Options.UseFont = True
    Me.cmdRNApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdRNApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdRNApply.AppearanceHovered.Options.UseFont = True
    Me.cmdRNApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdRNApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdRNApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdRNApply.AppearancePressed.Options.UseFont = True
    Me.cmdRNApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdRNApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdRNApply.ImageOptions.Image = CType(resources.GetObject("cmdRNApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdRNApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdRNApply.Location = New System.Drawing.Point(25, 109)
    Me.cmdRNApply.Name = "cmdRNApply"
    Me.cmdRNApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdRNApply.TabIndex = 396
    Me.cmdRNApply.Text = "Apply"
    '
    'Label56
    '
    Me.Label56.AutoSize = True
    Me.Label56.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label56.Location = New System.Drawing.Point(12, 17)
    Me.Label56.Name = "Label56"
    Me.Label56.Size = New System.Drawing.Size(120, 16)
    Me.Label56.TabIndex = 112
    Me.Label56.Text = "Rounding Radius:"
    '
    'txtRN
    '
    Me.txtRN.CharacterOnly = False
    Me.txtRN.EnterFocusColor = System.Drawing.Color.LemonChiffon
    Me.txtRN.EnterKey = False
    Me.txtRN.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.txtRN.Location = New System.Drawing.Point(69, 52)
    Me.txtRN.Mandatory = False
    Me.txtRN.MandatoryColor = System.Drawing.Color.Empty
    Me.txtRN.Name = "txtRN"
    Me.txtRN.NumericOnly = True
    Me.txtRN.ReplaceApostrophe = False
    Me.txtRN.ReplaceChar = False
    Me.txtRN.ReplacePeriod = False
    Me.txtRN.SelectAllText = False
    Me.txtRN.Size = New System.Drawing.Size(56, 23)
    Me.txtRN.TabIndex = 111
    Me.txtRN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'LabelControl9
    '
    Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.Gainsboro
    Me.LabelControl9.Appearance.Options.UseBackColor = True
    Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl9.Location = New System.Drawing.Point(18, 96)
    Me.LabelControl9.Name = "LabelControl9"
    Me.LabelControl9.Size = New System.Drawing.Size(115, 2)
    Me.LabelControl9.TabIndex = 110
    '
    'fraFD
    '
    Me.fraFD.Appearance.BackColor = System.Drawing.Color.White
    Me.fraFD.Appearance.Options.UseBackColor = True
    Me.fraFD.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
    Me.fraFD.AppearanceCaption.Options.UseFont = True
    Me.fraFD.Controls.Add(Me.XtraScrollableControl13)
    Me.fraFD.Location = New System.Drawing.Point(772, 550)
    Me.fraFD.Name = "fraFD"
    Me.fraFD.Size = New System.Drawing.Size(169, 412)
    Me.fraFD.TabIndex = 217
    Me.fraFD.Text = "Fold Out"
    Me.fraFD.Visible = False
    '
    'XtraScrollableControl13
    '
    Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
    Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
    Me.XtraScrollableControl13.Controls.Add(Me.cmdFDApply)
    Me.XtraScrollableControl13.Controls.Add(Me.Label82)
    Me.XtraScrollableControl13.Controls.Add(Me.Label42)
    Me.XtraScrollableControl13.Controls.Add(Me.Label41)
    Me.XtraScrollableControl13.Controls.Add(Me.Label30)
    Me.XtraScrollableControl13.Controls.Add(Me.optFD2)
    Me.XtraScrollableControl13.Controls.Add(Me.optFD1)
    Me.XtraScrollableControl13.Controls.Add(Me.optFD3)
    Me.XtraScrollableControl13.Controls.Add(Me.optFD0)
    Me.XtraScrollableControl13.Controls.Add(Me.Label99)
    Me.XtraScrollableControl13.Controls.Add(Me.lblFDUnits)
    Me.XtraScrollableControl13.Controls.Add(Me.txtFD)
    Me.XtraScrollableControl13.Controls.Add(Me.LabelControl16)
    Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
    Me.XtraScrollableControl13.LookAndFeel.SkinName = "MySkin_Silver"
    Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
    Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
    Me.XtraScrollableControl13.Size = New System.Drawing.Size(165, 387)
    Me.XtraScrollableControl13.TabIndex = 0
    '
    'cmdFDApply
    '
    Me.cmdFDApply.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.cmdFDApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFDApply.Appearance.Options.UseBackColor = True
    Me.cmdFDApply.Appearance.Options.UseFont = True
    Me.cmdFDApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdFDApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdFDApply.AppearanceHovered.Options.UseFont = True
    Me.cmdFDApply.AppearanceHovered.Options.UseForeColor = True
    Me.cmdFDApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
    Me.cmdFDApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cmdFDApply.AppearancePressed.Options.UseFont = True
    Me.cmdFDApply.AppearancePressed.Options.UseForeColor = True
    Me.cmdFDApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.cmdFDApply.ImageOptions.Image = CType(resources.GetObject("cmdFDApply.ImageOptions.Image"), System.Drawing.Image)
    Me.cmdFDApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
    Me.cmdFDApply.Location = New System.Drawing.Point(28, 321)
    Me.cmdFDApply.Name = "cmdFDApply"
    Me.cmdFDApply.Size = New System.Drawing.Size(100, 40)
    Me.cmdFDApply.TabIndex = 396
    Me.cmdFDApply.Text = "Apply"
    '
    'Label82
    '
    Me.Label82.AutoSize = True
    Me.Label82.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label82.Location = New System.Drawing.Point(69, 261)
    Me.Label82.Name = "Label82"
    Me.Label82.Size = New System.Drawing.Size(66, 16)
    Me.Label82.TabIndex = 285
    Me.Label82.Text = "Fold Left"
    '
    'Label42
    '
    Me.Label42.AutoSize = True
    Me.Label42.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label42.Location = New System.Drawing.Point(69, 206)
    Me.Label42.Name = "Label42"
    Me.Label42.Size = New System.Drawing.Size(73, 16)
    Me.Label42.TabIndex = 284
    Me.Label42.Text = "Fold Right"
    '
    'Label41
    '
    Me.Label41.AutoSize = True
    Me.Label41.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label41.Location = New System.Drawing.Point(71, 159)
    Me.Label41.Name = "Label41"
    Me.Label41.Size = New System.Drawing.Size(76, 16)
    Me.Label41.TabIndex = 283
    Me.Label41.Text = "Fold Down"
    '
    'Label30
    '
    Me.Label30.AutoSize = True
    Me.Label30.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label30.Location = New System.Drawing.Point(71, 109)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(57, 16)
    Me.Label30.TabIndex = 282
    Me.Label30.Text = "Fold Up"
    '
    'optFD2
    '
    Me.optFD2.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.optFD2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.optFD2.Appearance.Options.UseBackColor = True
    Me.optFD2.Appearance.Options.UseFont = True
    Me.optFD2.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.optFD2.AppearanceHovered.Options.UseForeColor = True
    Me.optFD2.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.optFD2.AppearancePressed.Options.UseForeColor = True
    Me.optFD2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
    Me.optFD2.GroupIndex = 8
    Me.optFD2.ImageOptions.Image = CType(resources.GetObject("optFD2.ImageOptions.Image"), System.Drawing.Image)
    Me.optFD2.Location = New System.Drawing.Point(23, 194)
    Me.optFD2.Name = "optFD2"
    Me.optFD2.Size = New System.Drawing.Size(42, 42)
    Me.optFD2.TabIndex = 281
    Me.optFD2.TabStop = False
    Me.optFD2.Tag = "2"
  End Sub

End Class
