<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTapeMeas
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTapeMeas))
        Me.btnTMDone = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTMClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTMClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTM3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTM2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTM1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTM0 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTM0 = New FocusedTextBox.FocusedTextBox()
        Me.txtTM1 = New FocusedTextBox.FocusedTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblTM0 = New System.Windows.Forms.Label()
        Me.txtTM2 = New FocusedTextBox.FocusedTextBox()
        Me.txtTM3 = New FocusedTextBox.FocusedTextBox()
        Me.lblTM1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnTMCopy0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTMCopy1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'btnTMDone
        '
        Me.btnTMDone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTMDone.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMDone.Appearance.Options.UseBackColor = True
        Me.btnTMDone.Appearance.Options.UseFont = True
        Me.btnTMDone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTMDone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnTMDone.AppearanceHovered.Options.UseFont = True
        Me.btnTMDone.AppearanceHovered.Options.UseForeColor = True
        Me.btnTMDone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTMDone.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnTMDone.AppearancePressed.Options.UseFont = True
        Me.btnTMDone.AppearancePressed.Options.UseForeColor = True
        Me.btnTMDone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTMDone.ImageOptions.Image = CType(resources.GetObject("btnTMDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTMDone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTMDone.Location = New System.Drawing.Point(72, 427)
        Me.btnTMDone.Name = "btnTMDone"
        Me.btnTMDone.Size = New System.Drawing.Size(56, 56)
        Me.btnTMDone.TabIndex = 417
        Me.btnTMDone.Text = "Done"
        '
        'btnTMClear1
        '
        Me.btnTMClear1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTMClear1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMClear1.Appearance.Options.UseBackColor = True
        Me.btnTMClear1.Appearance.Options.UseFont = True
        Me.btnTMClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTMClear1.ImageOptions.Image = CType(resources.GetObject("btnTMClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTMClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTMClear1.Location = New System.Drawing.Point(6, 242)
        Me.btnTMClear1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTMClear1.Name = "btnTMClear1"
        Me.btnTMClear1.Size = New System.Drawing.Size(42, 42)
        Me.btnTMClear1.TabIndex = 416
        Me.btnTMClear1.Tag = "1"
        Me.btnTMClear1.ToolTip = "Clear"
        '
        'btnTMClear0
        '
        Me.btnTMClear0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTMClear0.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMClear0.Appearance.Options.UseBackColor = True
        Me.btnTMClear0.Appearance.Options.UseFont = True
        Me.btnTMClear0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTMClear0.ImageOptions.Image = CType(resources.GetObject("btnTMClear0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTMClear0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTMClear0.Location = New System.Drawing.Point(2, 30)
        Me.btnTMClear0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTMClear0.Name = "btnTMClear0"
        Me.btnTMClear0.Size = New System.Drawing.Size(42, 42)
        Me.btnTMClear0.TabIndex = 415
        Me.btnTMClear0.Tag = "0"
        Me.btnTMClear0.ToolTip = "Clear"
        '
        'TMSign7
        '
        Me.TMSign7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign7.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign7.Appearance.Options.UseBackColor = True
        Me.TMSign7.Appearance.Options.UseFont = True
        Me.TMSign7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign7.ImageOptions.Image = CType(resources.GetObject("TMSign7.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign7.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign7.Location = New System.Drawing.Point(160, 363)
        Me.TMSign7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign7.Name = "TMSign7"
        Me.TMSign7.Size = New System.Drawing.Size(36, 36)
        Me.TMSign7.TabIndex = 414
        Me.TMSign7.Tag = "7"
        '
        'TMSign6
        '
        Me.TMSign6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign6.Appearance.Options.UseBackColor = True
        Me.TMSign6.Appearance.Options.UseFont = True
        Me.TMSign6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign6.ImageOptions.Image = CType(resources.GetObject("TMSign6.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign6.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign6.Location = New System.Drawing.Point(111, 363)
        Me.TMSign6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign6.Name = "TMSign6"
        Me.TMSign6.Size = New System.Drawing.Size(36, 36)
        Me.TMSign6.TabIndex = 413
        Me.TMSign6.Tag = "6"
        '
        'TMSign5
        '
        Me.TMSign5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign5.Appearance.Options.UseBackColor = True
        Me.TMSign5.Appearance.Options.UseFont = True
        Me.TMSign5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign5.ImageOptions.Image = CType(resources.GetObject("TMSign5.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign5.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign5.Location = New System.Drawing.Point(60, 363)
        Me.TMSign5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign5.Name = "TMSign5"
        Me.TMSign5.Size = New System.Drawing.Size(36, 36)
        Me.TMSign5.TabIndex = 412
        Me.TMSign5.Tag = "5"
        '
        'TMSign4
        '
        Me.TMSign4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign4.Appearance.Options.UseBackColor = True
        Me.TMSign4.Appearance.Options.UseFont = True
        Me.TMSign4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign4.ImageOptions.Image = CType(resources.GetObject("TMSign4.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign4.Location = New System.Drawing.Point(9, 363)
        Me.TMSign4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign4.Name = "TMSign4"
        Me.TMSign4.Size = New System.Drawing.Size(36, 36)
        Me.TMSign4.TabIndex = 411
        Me.TMSign4.Tag = "4"
        '
        'TMSign3
        '
        Me.TMSign3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign3.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign3.Appearance.Options.UseBackColor = True
        Me.TMSign3.Appearance.Options.UseFont = True
        Me.TMSign3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign3.ImageOptions.Image = CType(resources.GetObject("TMSign3.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign3.Location = New System.Drawing.Point(161, 142)
        Me.TMSign3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign3.Name = "TMSign3"
        Me.TMSign3.Size = New System.Drawing.Size(36, 36)
        Me.TMSign3.TabIndex = 410
        Me.TMSign3.Tag = "3"
        '
        'TMSign2
        '
        Me.TMSign2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign2.Appearance.Options.UseBackColor = True
        Me.TMSign2.Appearance.Options.UseFont = True
        Me.TMSign2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign2.ImageOptions.Image = CType(resources.GetObject("TMSign2.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign2.Location = New System.Drawing.Point(111, 142)
        Me.TMSign2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign2.Name = "TMSign2"
        Me.TMSign2.Size = New System.Drawing.Size(36, 36)
        Me.TMSign2.TabIndex = 409
        Me.TMSign2.Tag = "2"
        '
        'TMSign1
        '
        Me.TMSign1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign1.Appearance.Options.UseBackColor = True
        Me.TMSign1.Appearance.Options.UseFont = True
        Me.TMSign1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign1.ImageOptions.Image = CType(resources.GetObject("TMSign1.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign1.Location = New System.Drawing.Point(52, 142)
        Me.TMSign1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign1.Name = "TMSign1"
        Me.TMSign1.Size = New System.Drawing.Size(36, 36)
        Me.TMSign1.TabIndex = 408
        Me.TMSign1.Tag = "1"
        '
        'TMSign0
        '
        Me.TMSign0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign0.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign0.Appearance.Options.UseBackColor = True
        Me.TMSign0.Appearance.Options.UseFont = True
        Me.TMSign0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign0.ImageOptions.Image = CType(resources.GetObject("TMSign0.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.TMSign0.Location = New System.Drawing.Point(2, 142)
        Me.TMSign0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign0.Name = "TMSign0"
        Me.TMSign0.Size = New System.Drawing.Size(36, 36)
        Me.TMSign0.TabIndex = 407
        Me.TMSign0.Tag = "0"
        '
        'btnTM3
        '
        Me.btnTM3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTM3.Appearance.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTM3.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnTM3.Appearance.Options.UseBackColor = True
        Me.btnTM3.Appearance.Options.UseFont = True
        Me.btnTM3.Appearance.Options.UseForeColor = True
        Me.btnTM3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTM3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTM3.Location = New System.Drawing.Point(144, 271)
        Me.btnTM3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTM3.Name = "btnTM3"
        Me.btnTM3.Size = New System.Drawing.Size(42, 42)
        Me.btnTM3.TabIndex = 406
        Me.btnTM3.Tag = "4"
        Me.btnTM3.Text = "4"
        '
        'btnTM2
        '
        Me.btnTM2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTM2.Appearance.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTM2.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnTM2.Appearance.Options.UseBackColor = True
        Me.btnTM2.Appearance.Options.UseFont = True
        Me.btnTM2.Appearance.Options.UseForeColor = True
        Me.btnTM2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTM2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTM2.Location = New System.Drawing.Point(147, 216)
        Me.btnTM2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTM2.Name = "btnTM2"
        Me.btnTM2.Size = New System.Drawing.Size(42, 42)
        Me.btnTM2.TabIndex = 405
        Me.btnTM2.Tag = "3"
        Me.btnTM2.Text = "3"
        '
        'btnTM1
        '
        Me.btnTM1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTM1.Appearance.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTM1.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnTM1.Appearance.Options.UseBackColor = True
        Me.btnTM1.Appearance.Options.UseFont = True
        Me.btnTM1.Appearance.Options.UseForeColor = True
        Me.btnTM1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTM1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTM1.Location = New System.Drawing.Point(144, 52)
        Me.btnTM1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTM1.Name = "btnTM1"
        Me.btnTM1.Size = New System.Drawing.Size(42, 42)
        Me.btnTM1.TabIndex = 403
        Me.btnTM1.Tag = "2"
        Me.btnTM1.Text = "2"
        '
        'btnTM0
        '
        Me.btnTM0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTM0.Appearance.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTM0.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnTM0.Appearance.Options.UseBackColor = True
        Me.btnTM0.Appearance.Options.UseFont = True
        Me.btnTM0.Appearance.Options.UseForeColor = True
        Me.btnTM0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTM0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTM0.Location = New System.Drawing.Point(144, 6)
        Me.btnTM0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTM0.Name = "btnTM0"
        Me.btnTM0.Size = New System.Drawing.Size(42, 42)
        Me.btnTM0.TabIndex = 404
        Me.btnTM0.Tag = "1"
        Me.btnTM0.Text = "1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(20, 406)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl1.TabIndex = 394
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(20, 190)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(175, 2)
        Me.LabelControl2.TabIndex = 393
        '
        'txtTM0
        '
        Me.txtTM0.CharacterOnly = False
        Me.txtTM0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTM0.EnterKey = False
        Me.txtTM0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTM0.Location = New System.Drawing.Point(72, 20)
        Me.txtTM0.Mandatory = False
        Me.txtTM0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTM0.Name = "txtTM0"
        Me.txtTM0.NumericOnly = True
        Me.txtTM0.ReplaceApostrophe = False
        Me.txtTM0.ReplaceChar = False
        Me.txtTM0.ReplacePeriod = False
        Me.txtTM0.SelectAllText = False
        Me.txtTM0.Size = New System.Drawing.Size(66, 23)
        Me.txtTM0.TabIndex = 395
        Me.txtTM0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTM1
        '
        Me.txtTM1.CharacterOnly = False
        Me.txtTM1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTM1.EnterKey = False
        Me.txtTM1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTM1.Location = New System.Drawing.Point(72, 63)
        Me.txtTM1.Mandatory = False
        Me.txtTM1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTM1.Name = "txtTM1"
        Me.txtTM1.NumericOnly = True
        Me.txtTM1.ReplaceApostrophe = False
        Me.txtTM1.ReplaceChar = False
        Me.txtTM1.ReplacePeriod = False
        Me.txtTM1.SelectAllText = False
        Me.txtTM1.Size = New System.Drawing.Size(66, 23)
        Me.txtTM1.TabIndex = 396
        Me.txtTM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(51, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 13)
        Me.Label26.TabIndex = 397
        Me.Label26.Text = "="
        '
        'lblTM0
        '
        Me.lblTM0.BackColor = System.Drawing.Color.Snow
        Me.lblTM0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTM0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTM0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTM0.Location = New System.Drawing.Point(72, 106)
        Me.lblTM0.Name = "lblTM0"
        Me.lblTM0.Size = New System.Drawing.Size(66, 21)
        Me.lblTM0.TabIndex = 398
        '
        'txtTM2
        '
        Me.txtTM2.CharacterOnly = False
        Me.txtTM2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTM2.EnterKey = False
        Me.txtTM2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTM2.Location = New System.Drawing.Point(72, 227)
        Me.txtTM2.Mandatory = False
        Me.txtTM2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTM2.Name = "txtTM2"
        Me.txtTM2.NumericOnly = True
        Me.txtTM2.ReplaceApostrophe = False
        Me.txtTM2.ReplaceChar = False
        Me.txtTM2.ReplacePeriod = False
        Me.txtTM2.SelectAllText = False
        Me.txtTM2.Size = New System.Drawing.Size(66, 23)
        Me.txtTM2.TabIndex = 399
        Me.txtTM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTM3
        '
        Me.txtTM3.CharacterOnly = False
        Me.txtTM3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTM3.EnterKey = False
        Me.txtTM3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTM3.Location = New System.Drawing.Point(72, 282)
        Me.txtTM3.Mandatory = False
        Me.txtTM3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTM3.Name = "txtTM3"
        Me.txtTM3.NumericOnly = True
        Me.txtTM3.ReplaceApostrophe = False
        Me.txtTM3.ReplaceChar = False
        Me.txtTM3.ReplacePeriod = False
        Me.txtTM3.SelectAllText = False
        Me.txtTM3.Size = New System.Drawing.Size(66, 23)
        Me.txtTM3.TabIndex = 400
        Me.txtTM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTM1
        '
        Me.lblTM1.BackColor = System.Drawing.Color.Snow
        Me.lblTM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTM1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTM1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTM1.Location = New System.Drawing.Point(72, 324)
        Me.lblTM1.Name = "lblTM1"
        Me.lblTM1.Size = New System.Drawing.Size(66, 21)
        Me.lblTM1.TabIndex = 402
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(55, 325)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(15, 13)
        Me.Label27.TabIndex = 401
        Me.Label27.Text = "="
        '
        'btnTMCopy0
        '
        Me.btnTMCopy0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTMCopy0.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMCopy0.Appearance.Options.UseBackColor = True
        Me.btnTMCopy0.Appearance.Options.UseFont = True
        Me.btnTMCopy0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTMCopy0.ImageOptions.Image = CType(resources.GetObject("btnTMCopy0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTMCopy0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTMCopy0.Location = New System.Drawing.Point(2, 92)
        Me.btnTMCopy0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTMCopy0.Name = "btnTMCopy0"
        Me.btnTMCopy0.Size = New System.Drawing.Size(42, 42)
        Me.btnTMCopy0.TabIndex = 418
        Me.btnTMCopy0.Tag = "0"
        Me.btnTMCopy0.ToolTip = "Copy to Clipboard"
        '
        'btnTMCopy1
        '
        Me.btnTMCopy1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTMCopy1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMCopy1.Appearance.Options.UseBackColor = True
        Me.btnTMCopy1.Appearance.Options.UseFont = True
        Me.btnTMCopy1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnTMCopy1.ImageOptions.Image = CType(resources.GetObject("btnTMCopy1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTMCopy1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTMCopy1.Location = New System.Drawing.Point(6, 314)
        Me.btnTMCopy1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnTMCopy1.Name = "btnTMCopy1"
        Me.btnTMCopy1.Size = New System.Drawing.Size(42, 42)
        Me.btnTMCopy1.TabIndex = 418
        Me.btnTMCopy1.Tag = "0"
        Me.btnTMCopy1.ToolTip = "Copy to Clipboard"
        '
        'frmTapeMeas
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(203, 488)
        Me.Controls.Add(Me.btnTMCopy1)
        Me.Controls.Add(Me.btnTMCopy0)
        Me.Controls.Add(Me.btnTMDone)
        Me.Controls.Add(Me.btnTMClear1)
        Me.Controls.Add(Me.txtTM0)
        Me.Controls.Add(Me.btnTMClear0)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TMSign7)
        Me.Controls.Add(Me.lblTM1)
        Me.Controls.Add(Me.TMSign6)
        Me.Controls.Add(Me.txtTM3)
        Me.Controls.Add(Me.TMSign5)
        Me.Controls.Add(Me.txtTM2)
        Me.Controls.Add(Me.TMSign4)
        Me.Controls.Add(Me.lblTM0)
        Me.Controls.Add(Me.TMSign3)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TMSign2)
        Me.Controls.Add(Me.txtTM1)
        Me.Controls.Add(Me.TMSign1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.TMSign0)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnTM3)
        Me.Controls.Add(Me.btnTM0)
        Me.Controls.Add(Me.btnTM2)
        Me.Controls.Add(Me.btnTM1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTapeMeas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tape Measure"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTMDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTMClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTMClear0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTM3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTM2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTM1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTM0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTM0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTM1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblTM0 As System.Windows.Forms.Label
    Friend WithEvents txtTM2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTM3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblTM1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnTMCopy0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTMCopy1 As DevExpress.XtraEditors.SimpleButton
End Class
