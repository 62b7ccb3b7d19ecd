<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalc))
        Me.btnPercent = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEquals = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearEntry = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDivide = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMultiply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMinus = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPlus = New DevExpress.XtraEditors.SimpleButton()
        Me.btn4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn1 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.cmdConvertRadians = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdConvertCircle = New DevExpress.XtraEditors.SimpleButton()
        Me.btn7 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn8 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn9 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn6 = New DevExpress.XtraEditors.SimpleButton()
        Me.optFullCircle = New DevExpress.XtraEditors.CheckEdit()
        Me.optHalfCircle = New DevExpress.XtraEditors.CheckEdit()
        Me.optQuarterCircle = New DevExpress.XtraEditors.CheckEdit()
        Me.optThreeQtrCircle = New DevExpress.XtraEditors.CheckEdit()
        Me.btnPeriod = New DevExpress.XtraEditors.SimpleButton()
        Me.btn0 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnDone = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.optFullCircle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHalfCircle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optQuarterCircle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optThreeQtrCircle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPercent
        '
        Me.btnPercent.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPercent.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPercent.Appearance.Options.UseBackColor = True
        Me.btnPercent.Appearance.Options.UseFont = True
        Me.btnPercent.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPercent.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPercent.AppearanceHovered.Options.UseFont = True
        Me.btnPercent.AppearanceHovered.Options.UseForeColor = True
        Me.btnPercent.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPercent.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPercent.AppearancePressed.Options.UseFont = True
        Me.btnPercent.AppearancePressed.Options.UseForeColor = True
        Me.btnPercent.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPercent.Location = New System.Drawing.Point(281, 181)
        Me.btnPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPercent.Name = "btnPercent"
        Me.btnPercent.Size = New System.Drawing.Size(43, 34)
        Me.btnPercent.TabIndex = 132
        Me.btnPercent.Text = "%"
        '
        'btnEquals
        '
        Me.btnEquals.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnEquals.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEquals.Appearance.Options.UseBackColor = True
        Me.btnEquals.Appearance.Options.UseFont = True
        Me.btnEquals.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEquals.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEquals.AppearanceHovered.Options.UseFont = True
        Me.btnEquals.AppearanceHovered.Options.UseForeColor = True
        Me.btnEquals.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEquals.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEquals.AppearancePressed.Options.UseFont = True
        Me.btnEquals.AppearancePressed.Options.UseForeColor = True
        Me.btnEquals.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnEquals.Location = New System.Drawing.Point(230, 181)
        Me.btnEquals.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnEquals.Name = "btnEquals"
        Me.btnEquals.Size = New System.Drawing.Size(43, 34)
        Me.btnEquals.TabIndex = 131
        Me.btnEquals.Text = "="
        '
        'btnClearEntry
        '
        Me.btnClearEntry.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearEntry.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearEntry.Appearance.Options.UseBackColor = True
        Me.btnClearEntry.Appearance.Options.UseFont = True
        Me.btnClearEntry.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearEntry.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearEntry.AppearanceHovered.Options.UseFont = True
        Me.btnClearEntry.AppearanceHovered.Options.UseForeColor = True
        Me.btnClearEntry.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearEntry.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearEntry.AppearancePressed.Options.UseFont = True
        Me.btnClearEntry.AppearancePressed.Options.UseForeColor = True
        Me.btnClearEntry.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClearEntry.Location = New System.Drawing.Point(281, 58)
        Me.btnClearEntry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClearEntry.Name = "btnClearEntry"
        Me.btnClearEntry.Size = New System.Drawing.Size(43, 34)
        Me.btnClearEntry.TabIndex = 130
        Me.btnClearEntry.Text = "CE"
        '
        'btnClear
        '
        Me.btnClear.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseBackColor = True
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClear.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClear.AppearanceHovered.Options.UseFont = True
        Me.btnClear.AppearanceHovered.Options.UseForeColor = True
        Me.btnClear.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClear.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClear.AppearancePressed.Options.UseFont = True
        Me.btnClear.AppearancePressed.Options.UseForeColor = True
        Me.btnClear.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear.Location = New System.Drawing.Point(230, 58)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(43, 34)
        Me.btnClear.TabIndex = 129
        Me.btnClear.Text = "C"
        '
        'btnDivide
        '
        Me.btnDivide.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDivide.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDivide.Appearance.Options.UseBackColor = True
        Me.btnDivide.Appearance.Options.UseFont = True
        Me.btnDivide.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDivide.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDivide.AppearanceHovered.Options.UseFont = True
        Me.btnDivide.AppearanceHovered.Options.UseForeColor = True
        Me.btnDivide.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDivide.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDivide.AppearancePressed.Options.UseFont = True
        Me.btnDivide.AppearancePressed.Options.UseForeColor = True
        Me.btnDivide.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDivide.Location = New System.Drawing.Point(282, 141)
        Me.btnDivide.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDivide.Name = "btnDivide"
        Me.btnDivide.Size = New System.Drawing.Size(43, 34)
        Me.btnDivide.TabIndex = 128
        Me.btnDivide.Text = "/"
        '
        'btnMultiply
        '
        Me.btnMultiply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMultiply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultiply.Appearance.Options.UseBackColor = True
        Me.btnMultiply.Appearance.Options.UseFont = True
        Me.btnMultiply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMultiply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMultiply.AppearanceHovered.Options.UseFont = True
        Me.btnMultiply.AppearanceHovered.Options.UseForeColor = True
        Me.btnMultiply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMultiply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMultiply.AppearancePressed.Options.UseFont = True
        Me.btnMultiply.AppearancePressed.Options.UseForeColor = True
        Me.btnMultiply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMultiply.Location = New System.Drawing.Point(232, 140)
        Me.btnMultiply.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMultiply.Name = "btnMultiply"
        Me.btnMultiply.Size = New System.Drawing.Size(43, 34)
        Me.btnMultiply.TabIndex = 127
        Me.btnMultiply.Text = "*"
        '
        'btnMinus
        '
        Me.btnMinus.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMinus.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus.Appearance.Options.UseBackColor = True
        Me.btnMinus.Appearance.Options.UseFont = True
        Me.btnMinus.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMinus.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus.AppearanceHovered.Options.UseFont = True
        Me.btnMinus.AppearanceHovered.Options.UseForeColor = True
        Me.btnMinus.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMinus.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus.AppearancePressed.Options.UseFont = True
        Me.btnMinus.AppearancePressed.Options.UseForeColor = True
        Me.btnMinus.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMinus.Location = New System.Drawing.Point(282, 99)
        Me.btnMinus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(43, 34)
        Me.btnMinus.TabIndex = 126
        Me.btnMinus.Text = "-"
        '
        'btnPlus
        '
        Me.btnPlus.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPlus.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus.Appearance.Options.UseBackColor = True
        Me.btnPlus.Appearance.Options.UseFont = True
        Me.btnPlus.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPlus.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus.AppearanceHovered.Options.UseFont = True
        Me.btnPlus.AppearanceHovered.Options.UseForeColor = True
        Me.btnPlus.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPlus.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus.AppearancePressed.Options.UseFont = True
        Me.btnPlus.AppearancePressed.Options.UseForeColor = True
        Me.btnPlus.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPlus.Location = New System.Drawing.Point(232, 99)
        Me.btnPlus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(43, 34)
        Me.btnPlus.TabIndex = 125
        Me.btnPlus.Text = "+"
        '
        'btn4
        '
        Me.btn4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn4.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Appearance.Options.UseBackColor = True
        Me.btn4.Appearance.Options.UseFont = True
        Me.btn4.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn4.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn4.AppearanceHovered.Options.UseFont = True
        Me.btn4.AppearanceHovered.Options.UseForeColor = True
        Me.btn4.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn4.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn4.AppearancePressed.Options.UseFont = True
        Me.btn4.AppearancePressed.Options.UseForeColor = True
        Me.btn4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn4.Location = New System.Drawing.Point(62, 100)
        Me.btn4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(43, 34)
        Me.btn4.TabIndex = 124
        Me.btn4.Text = "4"
        '
        'btn3
        '
        Me.btn3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn3.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Appearance.Options.UseBackColor = True
        Me.btn3.Appearance.Options.UseFont = True
        Me.btn3.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn3.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn3.AppearanceHovered.Options.UseFont = True
        Me.btn3.AppearanceHovered.Options.UseForeColor = True
        Me.btn3.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn3.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn3.AppearancePressed.Options.UseFont = True
        Me.btn3.AppearancePressed.Options.UseForeColor = True
        Me.btn3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn3.Location = New System.Drawing.Point(162, 58)
        Me.btn3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(43, 34)
        Me.btn3.TabIndex = 123
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn2.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Appearance.Options.UseBackColor = True
        Me.btn2.Appearance.Options.UseFont = True
        Me.btn2.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn2.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn2.AppearanceHovered.Options.UseFont = True
        Me.btn2.AppearanceHovered.Options.UseForeColor = True
        Me.btn2.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn2.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn2.AppearancePressed.Options.UseFont = True
        Me.btn2.AppearancePressed.Options.UseForeColor = True
        Me.btn2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn2.Location = New System.Drawing.Point(112, 58)
        Me.btn2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(43, 34)
        Me.btn2.TabIndex = 122
        Me.btn2.Text = "2"
        '
        'btn1
        '
        Me.btn1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn1.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Appearance.Options.UseBackColor = True
        Me.btn1.Appearance.Options.UseFont = True
        Me.btn1.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn1.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn1.AppearanceHovered.Options.UseFont = True
        Me.btn1.AppearanceHovered.Options.UseForeColor = True
        Me.btn1.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn1.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn1.AppearancePressed.Options.UseFont = True
        Me.btn1.AppearancePressed.Options.UseForeColor = True
        Me.btn1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn1.Location = New System.Drawing.Point(61, 58)
        Me.btn1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(43, 34)
        Me.btn1.TabIndex = 121
        Me.btn1.Text = "1"
        '
        'lblDisplay
        '
        Me.lblDisplay.BackColor = System.Drawing.Color.Ivory
        Me.lblDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDisplay.Location = New System.Drawing.Point(61, 18)
        Me.lblDisplay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(262, 22)
        Me.lblDisplay.TabIndex = 116
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdConvertRadians
        '
        Me.cmdConvertRadians.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdConvertRadians.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvertRadians.Appearance.Options.UseBackColor = True
        Me.cmdConvertRadians.Appearance.Options.UseFont = True
        Me.cmdConvertRadians.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdConvertRadians.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdConvertRadians.AppearanceHovered.Options.UseFont = True
        Me.cmdConvertRadians.AppearanceHovered.Options.UseForeColor = True
        Me.cmdConvertRadians.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdConvertRadians.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdConvertRadians.AppearancePressed.Options.UseFont = True
        Me.cmdConvertRadians.AppearancePressed.Options.UseForeColor = True
        Me.cmdConvertRadians.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.cmdConvertRadians.Location = New System.Drawing.Point(199, 326)
        Me.cmdConvertRadians.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdConvertRadians.Name = "cmdConvertRadians"
        Me.cmdConvertRadians.Size = New System.Drawing.Size(168, 30)
        Me.cmdConvertRadians.TabIndex = 111
        Me.cmdConvertRadians.Text = "Radius -> Circ"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(77, 398)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(213, 2)
        Me.LabelControl12.TabIndex = 110
        '
        'cmdConvertCircle
        '
        Me.cmdConvertCircle.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdConvertCircle.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvertCircle.Appearance.Options.UseBackColor = True
        Me.cmdConvertCircle.Appearance.Options.UseFont = True
        Me.cmdConvertCircle.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdConvertCircle.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdConvertCircle.AppearanceHovered.Options.UseFont = True
        Me.cmdConvertCircle.AppearanceHovered.Options.UseForeColor = True
        Me.cmdConvertCircle.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdConvertCircle.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdConvertCircle.AppearancePressed.Options.UseFont = True
        Me.cmdConvertCircle.AppearancePressed.Options.UseForeColor = True
        Me.cmdConvertCircle.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.cmdConvertCircle.Location = New System.Drawing.Point(24, 326)
        Me.cmdConvertCircle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdConvertCircle.Name = "cmdConvertCircle"
        Me.cmdConvertCircle.Size = New System.Drawing.Size(167, 30)
        Me.cmdConvertCircle.TabIndex = 102
        Me.cmdConvertCircle.Text = "Circ -> Radius"
        '
        'btn7
        '
        Me.btn7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn7.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Appearance.Options.UseBackColor = True
        Me.btn7.Appearance.Options.UseFont = True
        Me.btn7.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn7.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn7.AppearanceHovered.Options.UseFont = True
        Me.btn7.AppearanceHovered.Options.UseForeColor = True
        Me.btn7.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn7.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn7.AppearancePressed.Options.UseFont = True
        Me.btn7.AppearancePressed.Options.UseForeColor = True
        Me.btn7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn7.Location = New System.Drawing.Point(62, 141)
        Me.btn7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(43, 34)
        Me.btn7.TabIndex = 177
        Me.btn7.Text = "7"
        '
        'btn8
        '
        Me.btn8.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn8.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Appearance.Options.UseBackColor = True
        Me.btn8.Appearance.Options.UseFont = True
        Me.btn8.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn8.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn8.AppearanceHovered.Options.UseFont = True
        Me.btn8.AppearanceHovered.Options.UseForeColor = True
        Me.btn8.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn8.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn8.AppearancePressed.Options.UseFont = True
        Me.btn8.AppearancePressed.Options.UseForeColor = True
        Me.btn8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn8.Location = New System.Drawing.Point(113, 141)
        Me.btn8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(43, 34)
        Me.btn8.TabIndex = 178
        Me.btn8.Text = "8"
        '
        'btn9
        '
        Me.btn9.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn9.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Appearance.Options.UseBackColor = True
        Me.btn9.Appearance.Options.UseFont = True
        Me.btn9.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn9.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn9.AppearanceHovered.Options.UseFont = True
        Me.btn9.AppearanceHovered.Options.UseForeColor = True
        Me.btn9.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn9.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn9.AppearancePressed.Options.UseFont = True
        Me.btn9.AppearancePressed.Options.UseForeColor = True
        Me.btn9.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn9.Location = New System.Drawing.Point(164, 141)
        Me.btn9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(43, 34)
        Me.btn9.TabIndex = 179
        Me.btn9.Text = "9"
        '
        'btn5
        '
        Me.btn5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn5.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Appearance.Options.UseBackColor = True
        Me.btn5.Appearance.Options.UseFont = True
        Me.btn5.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn5.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn5.AppearanceHovered.Options.UseFont = True
        Me.btn5.AppearanceHovered.Options.UseForeColor = True
        Me.btn5.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn5.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn5.AppearancePressed.Options.UseFont = True
        Me.btn5.AppearancePressed.Options.UseForeColor = True
        Me.btn5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn5.Location = New System.Drawing.Point(113, 100)
        Me.btn5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(43, 34)
        Me.btn5.TabIndex = 180
        Me.btn5.Text = "5"
        '
        'btn6
        '
        Me.btn6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn6.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Appearance.Options.UseBackColor = True
        Me.btn6.Appearance.Options.UseFont = True
        Me.btn6.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn6.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn6.AppearanceHovered.Options.UseFont = True
        Me.btn6.AppearanceHovered.Options.UseForeColor = True
        Me.btn6.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn6.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn6.AppearancePressed.Options.UseFont = True
        Me.btn6.AppearancePressed.Options.UseForeColor = True
        Me.btn6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn6.Location = New System.Drawing.Point(164, 100)
        Me.btn6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(43, 34)
        Me.btn6.TabIndex = 181
        Me.btn6.Text = "6"
        '
        'optFullCircle
        '
        Me.optFullCircle.Location = New System.Drawing.Point(38, 242)
        Me.optFullCircle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.optFullCircle.Name = "optFullCircle"
        Me.optFullCircle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFullCircle.Properties.Appearance.Options.UseFont = True
        Me.optFullCircle.Properties.Caption = "Full Circle"
        Me.optFullCircle.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFullCircle.Properties.RadioGroupIndex = 1
        Me.optFullCircle.Size = New System.Drawing.Size(153, 22)
        Me.optFullCircle.TabIndex = 182
        Me.optFullCircle.TabStop = False
        Me.optFullCircle.Tag = "2"
        '
        'optHalfCircle
        '
        Me.optHalfCircle.Location = New System.Drawing.Point(210, 242)
        Me.optHalfCircle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.optHalfCircle.Name = "optHalfCircle"
        Me.optHalfCircle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHalfCircle.Properties.Appearance.Options.UseFont = True
        Me.optHalfCircle.Properties.Caption = "1/2 Circle"
        Me.optHalfCircle.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHalfCircle.Properties.RadioGroupIndex = 1
        Me.optHalfCircle.Size = New System.Drawing.Size(129, 22)
        Me.optHalfCircle.TabIndex = 182
        Me.optHalfCircle.TabStop = False
        Me.optHalfCircle.Tag = "2"
        '
        'optQuarterCircle
        '
        Me.optQuarterCircle.Location = New System.Drawing.Point(38, 276)
        Me.optQuarterCircle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.optQuarterCircle.Name = "optQuarterCircle"
        Me.optQuarterCircle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQuarterCircle.Properties.Appearance.Options.UseFont = True
        Me.optQuarterCircle.Properties.Caption = "1/4 Circle"
        Me.optQuarterCircle.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optQuarterCircle.Properties.RadioGroupIndex = 1
        Me.optQuarterCircle.Size = New System.Drawing.Size(153, 22)
        Me.optQuarterCircle.TabIndex = 182
        Me.optQuarterCircle.TabStop = False
        Me.optQuarterCircle.Tag = "2"
        '
        'optThreeQtrCircle
        '
        Me.optThreeQtrCircle.Location = New System.Drawing.Point(210, 276)
        Me.optThreeQtrCircle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.optThreeQtrCircle.Name = "optThreeQtrCircle"
        Me.optThreeQtrCircle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optThreeQtrCircle.Properties.Appearance.Options.UseFont = True
        Me.optThreeQtrCircle.Properties.Caption = "3/4 Circle"
        Me.optThreeQtrCircle.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optThreeQtrCircle.Properties.RadioGroupIndex = 1
        Me.optThreeQtrCircle.Size = New System.Drawing.Size(129, 22)
        Me.optThreeQtrCircle.TabIndex = 182
        Me.optThreeQtrCircle.TabStop = False
        Me.optThreeQtrCircle.Tag = "2"
        '
        'btnPeriod
        '
        Me.btnPeriod.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPeriod.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPeriod.Appearance.Options.UseBackColor = True
        Me.btnPeriod.Appearance.Options.UseFont = True
        Me.btnPeriod.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPeriod.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPeriod.AppearanceHovered.Options.UseFont = True
        Me.btnPeriod.AppearanceHovered.Options.UseForeColor = True
        Me.btnPeriod.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPeriod.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPeriod.AppearancePressed.Options.UseFont = True
        Me.btnPeriod.AppearancePressed.Options.UseForeColor = True
        Me.btnPeriod.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPeriod.Location = New System.Drawing.Point(164, 182)
        Me.btnPeriod.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnPeriod.Name = "btnPeriod"
        Me.btnPeriod.Size = New System.Drawing.Size(43, 34)
        Me.btnPeriod.TabIndex = 179
        Me.btnPeriod.Text = "."
        '
        'btn0
        '
        Me.btn0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn0.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Appearance.Options.UseBackColor = True
        Me.btn0.Appearance.Options.UseFont = True
        Me.btn0.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn0.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn0.AppearanceHovered.Options.UseFont = True
        Me.btn0.AppearanceHovered.Options.UseForeColor = True
        Me.btn0.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btn0.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn0.AppearancePressed.Options.UseFont = True
        Me.btn0.AppearancePressed.Options.UseForeColor = True
        Me.btn0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btn0.Location = New System.Drawing.Point(62, 182)
        Me.btn0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(89, 34)
        Me.btn0.TabIndex = 177
        Me.btn0.Text = "0"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(78, 228)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(213, 2)
        Me.LabelControl1.TabIndex = 110
        '
        'btnDone
        '
        Me.btnDone.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDone.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.Appearance.Options.UseBackColor = True
        Me.btnDone.Appearance.Options.UseFont = True
        Me.btnDone.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDone.AppearanceHovered.Options.UseFont = True
        Me.btnDone.AppearanceHovered.Options.UseForeColor = True
        Me.btnDone.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDone.AppearancePressed.Options.UseFont = True
        Me.btnDone.AppearancePressed.Options.UseForeColor = True
        Me.btnDone.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDone.Location = New System.Drawing.Point(140, 427)
        Me.btnDone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(90, 74)
        Me.btnDone.TabIndex = 394
        Me.btnDone.Text = "Done"
        '
        'frmCalc
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 518)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.optThreeQtrCircle)
        Me.Controls.Add(Me.optHalfCircle)
        Me.Controls.Add(Me.optQuarterCircle)
        Me.Controls.Add(Me.optFullCircle)
        Me.Controls.Add(Me.btnPercent)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btnEquals)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btnClearEntry)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btnDivide)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btnMinus)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.btnMultiply)
        Me.Controls.Add(Me.btnPeriod)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.cmdConvertRadians)
        Me.Controls.Add(Me.lblDisplay)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.cmdConvertCircle)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn4)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculator"
        CType(Me.optFullCircle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optHalfCircle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optQuarterCircle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optThreeQtrCircle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnPercent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEquals As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearEntry As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDivide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMultiply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMinus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPlus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents cmdConvertRadians As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdConvertCircle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optFullCircle As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optHalfCircle As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optQuarterCircle As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optThreeQtrCircle As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnPeriod As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDone As DevExpress.XtraEditors.SimpleButton
End Class
