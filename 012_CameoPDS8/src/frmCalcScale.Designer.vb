<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcScale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalcScale))
        Me.cmdCalcScaleApply = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCalcScaleUnits1 = New System.Windows.Forms.Label()
        Me.lblCalcScaleUnits0 = New System.Windows.Forms.Label()
        Me.txtScaleTo = New FocusedTextBox.FocusedTextBox()
        Me.txtScaleFrom = New FocusedTextBox.FocusedTextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TMSign4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TMSign0 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'cmdCalcScaleApply
        '
        Me.cmdCalcScaleApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdCalcScaleApply.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcScaleApply.Appearance.Options.UseBackColor = True
        Me.cmdCalcScaleApply.Appearance.Options.UseFont = True
        Me.cmdCalcScaleApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdCalcScaleApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCalcScaleApply.AppearanceHovered.Options.UseFont = True
        Me.cmdCalcScaleApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdCalcScaleApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdCalcScaleApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCalcScaleApply.AppearancePressed.Options.UseFont = True
        Me.cmdCalcScaleApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdCalcScaleApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCalcScaleApply.ImageOptions.Image = CType(resources.GetObject("cmdCalcScaleApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCalcScaleApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.cmdCalcScaleApply.Location = New System.Drawing.Point(34, 211)
        Me.cmdCalcScaleApply.Name = "cmdCalcScaleApply"
        Me.cmdCalcScaleApply.Size = New System.Drawing.Size(101, 40)
        Me.cmdCalcScaleApply.TabIndex = 396
        Me.cmdCalcScaleApply.Text = "Apply"
        '
        'lblCalcScaleUnits1
        '
        Me.lblCalcScaleUnits1.AutoSize = True
        Me.lblCalcScaleUnits1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalcScaleUnits1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCalcScaleUnits1.Location = New System.Drawing.Point(106, 64)
        Me.lblCalcScaleUnits1.Name = "lblCalcScaleUnits1"
        Me.lblCalcScaleUnits1.Size = New System.Drawing.Size(21, 20)
        Me.lblCalcScaleUnits1.TabIndex = 116
        Me.lblCalcScaleUnits1.Text = "in"
        '
        'lblCalcScaleUnits0
        '
        Me.lblCalcScaleUnits0.AutoSize = True
        Me.lblCalcScaleUnits0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalcScaleUnits0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCalcScaleUnits0.Location = New System.Drawing.Point(109, 143)
        Me.lblCalcScaleUnits0.Name = "lblCalcScaleUnits0"
        Me.lblCalcScaleUnits0.Size = New System.Drawing.Size(21, 20)
        Me.lblCalcScaleUnits0.TabIndex = 115
        Me.lblCalcScaleUnits0.Text = "in"
        '
        'txtScaleTo
        '
        Me.txtScaleTo.CharacterOnly = False
        Me.txtScaleTo.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtScaleTo.EnterKey = False
        Me.txtScaleTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScaleTo.Location = New System.Drawing.Point(34, 140)
        Me.txtScaleTo.Mandatory = False
        Me.txtScaleTo.MandatoryColor = System.Drawing.Color.Empty
        Me.txtScaleTo.Name = "txtScaleTo"
        Me.txtScaleTo.NumericOnly = True
        Me.txtScaleTo.ReplaceApostrophe = False
        Me.txtScaleTo.ReplaceChar = False
        Me.txtScaleTo.ReplacePeriod = False
        Me.txtScaleTo.SelectAllText = False
        Me.txtScaleTo.Size = New System.Drawing.Size(68, 26)
        Me.txtScaleTo.TabIndex = 114
        Me.txtScaleTo.Text = "0"
        Me.txtScaleTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScaleFrom
        '
        Me.txtScaleFrom.CharacterOnly = False
        Me.txtScaleFrom.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtScaleFrom.EnterKey = False
        Me.txtScaleFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScaleFrom.Location = New System.Drawing.Point(34, 61)
        Me.txtScaleFrom.Mandatory = False
        Me.txtScaleFrom.MandatoryColor = System.Drawing.Color.Empty
        Me.txtScaleFrom.Name = "txtScaleFrom"
        Me.txtScaleFrom.NumericOnly = True
        Me.txtScaleFrom.ReplaceApostrophe = False
        Me.txtScaleFrom.ReplaceChar = False
        Me.txtScaleFrom.ReplacePeriod = False
        Me.txtScaleFrom.SelectAllText = False
        Me.txtScaleFrom.Size = New System.Drawing.Size(66, 26)
        Me.txtScaleFrom.TabIndex = 113
        Me.txtScaleFrom.Text = "0"
        Me.txtScaleFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(27, 104)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(75, 20)
        Me.Label50.TabIndex = 111
        Me.Label50.Text = "Scale To:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(27, 25)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(94, 20)
        Me.Label51.TabIndex = 112
        Me.Label51.Text = "Scale From:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(11, 192)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl1.TabIndex = 110
        '
        'TMSign4
        '
        Me.TMSign4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign4.Appearance.Options.UseBackColor = True
        Me.TMSign4.Appearance.Options.UseFont = True
        Me.TMSign4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign4.ImageOptions.Image = CType(resources.GetObject("TMSign4.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.TMSign4.Location = New System.Drawing.Point(140, 132)
        Me.TMSign4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign4.Name = "TMSign4"
        Me.TMSign4.Size = New System.Drawing.Size(42, 42)
        Me.TMSign4.TabIndex = 398
        Me.TMSign4.Tag = "4"
        '
        'TMSign0
        '
        Me.TMSign0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TMSign0.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMSign0.Appearance.Options.UseBackColor = True
        Me.TMSign0.Appearance.Options.UseFont = True
        Me.TMSign0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.TMSign0.ImageOptions.Image = CType(resources.GetObject("TMSign0.ImageOptions.Image"), System.Drawing.Image)
        Me.TMSign0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.TMSign0.Location = New System.Drawing.Point(140, 52)
        Me.TMSign0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TMSign0.Name = "TMSign0"
        Me.TMSign0.Size = New System.Drawing.Size(42, 42)
        Me.TMSign0.TabIndex = 397
        Me.TMSign0.Tag = "0"
        '
        'frmCalcScale
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(192, 269)
        Me.Controls.Add(Me.TMSign4)
        Me.Controls.Add(Me.TMSign0)
        Me.Controls.Add(Me.cmdCalcScaleApply)
        Me.Controls.Add(Me.lblCalcScaleUnits1)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.lblCalcScaleUnits0)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtScaleTo)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtScaleFrom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCalcScale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculate and Scale"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCalcScaleApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCalcScaleUnits1 As Label
    Friend WithEvents lblCalcScaleUnits0 As Label
    Friend WithEvents txtScaleTo As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtScaleFrom As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TMSign4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMSign0 As DevExpress.XtraEditors.SimpleButton
End Class
