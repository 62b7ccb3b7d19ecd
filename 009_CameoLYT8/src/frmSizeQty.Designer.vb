<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSizeQty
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
      Me.components = New System.ComponentModel.Container()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSizeQty))
      Me.txtQty9 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize9 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty8 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize8 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty7 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize7 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty6 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize6 = New FocusedTextBox.FocusedTextBox()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.Label7 = New System.Windows.Forms.Label()
      Me.txtQty5 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize5 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty4 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize4 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty3 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize3 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty2 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize2 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty1 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize1 = New FocusedTextBox.FocusedTextBox()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.txtQty0 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize0 = New FocusedTextBox.FocusedTextBox()
      Me.lblStyleName = New FocusedTextBox.FocusedTextBox()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
      Me.Bar1 = New DevExpress.XtraBars.Bar()
      Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
      Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
      Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
      Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
      Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
      Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
      Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
      Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
      Me.txtQty19 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize19 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty18 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize18 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty17 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize10 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize17 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty10 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty16 = New FocusedTextBox.FocusedTextBox()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.lblSize16 = New FocusedTextBox.FocusedTextBox()
      Me.Label8 = New System.Windows.Forms.Label()
      Me.Label9 = New System.Windows.Forms.Label()
      Me.lblSize11 = New FocusedTextBox.FocusedTextBox()
      Me.Label10 = New System.Windows.Forms.Label()
      Me.txtQty11 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty15 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize12 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize15 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty12 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty14 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize13 = New FocusedTextBox.FocusedTextBox()
      Me.lblSize14 = New FocusedTextBox.FocusedTextBox()
      Me.txtQty13 = New FocusedTextBox.FocusedTextBox()
      Me.lblSizeRange = New FocusedTextBox.FocusedTextBox()
      Me.Label11 = New System.Windows.Forms.Label()
      CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'txtQty9
      '
      Me.txtQty9.CharacterOnly = False
      Me.txtQty9.Enabled = False
      Me.txtQty9.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty9.EnterKey = False
      Me.txtQty9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty9.Location = New System.Drawing.Point(412, 323)
      Me.txtQty9.Mandatory = False
      Me.txtQty9.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty9.Name = "txtQty9"
      Me.txtQty9.NumericOnly = False
      Me.txtQty9.ReplaceApostrophe = False
      Me.txtQty9.ReplaceChar = True
      Me.txtQty9.ReplacePeriod = False
      Me.txtQty9.SelectAllText = True
      Me.txtQty9.Size = New System.Drawing.Size(68, 23)
      Me.txtQty9.TabIndex = 21
      Me.txtQty9.Text = "0"
      Me.txtQty9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize9
      '
      Me.lblSize9.BackColor = System.Drawing.Color.Snow
      Me.lblSize9.CharacterOnly = False
      Me.lblSize9.Enabled = False
      Me.lblSize9.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize9.EnterKey = False
      Me.lblSize9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize9.Location = New System.Drawing.Point(412, 288)
      Me.lblSize9.Mandatory = False
      Me.lblSize9.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize9.Name = "lblSize9"
      Me.lblSize9.NumericOnly = True
      Me.lblSize9.ReadOnly = True
      Me.lblSize9.ReplaceApostrophe = False
      Me.lblSize9.ReplaceChar = True
      Me.lblSize9.ReplacePeriod = False
      Me.lblSize9.SelectAllText = False
      Me.lblSize9.Size = New System.Drawing.Size(68, 23)
      Me.lblSize9.TabIndex = 20
      Me.lblSize9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty8
      '
      Me.txtQty8.CharacterOnly = False
      Me.txtQty8.Enabled = False
      Me.txtQty8.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty8.EnterKey = False
      Me.txtQty8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty8.Location = New System.Drawing.Point(336, 323)
      Me.txtQty8.Mandatory = False
      Me.txtQty8.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty8.Name = "txtQty8"
      Me.txtQty8.NumericOnly = False
      Me.txtQty8.ReplaceApostrophe = False
      Me.txtQty8.ReplaceChar = True
      Me.txtQty8.ReplacePeriod = False
      Me.txtQty8.SelectAllText = True
      Me.txtQty8.Size = New System.Drawing.Size(68, 23)
      Me.txtQty8.TabIndex = 19
      Me.txtQty8.Text = "0"
      Me.txtQty8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize8
      '
      Me.lblSize8.BackColor = System.Drawing.Color.Snow
      Me.lblSize8.CharacterOnly = False
      Me.lblSize8.Enabled = False
      Me.lblSize8.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize8.EnterKey = False
      Me.lblSize8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize8.Location = New System.Drawing.Point(336, 288)
      Me.lblSize8.Mandatory = False
      Me.lblSize8.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize8.Name = "lblSize8"
      Me.lblSize8.NumericOnly = True
      Me.lblSize8.ReadOnly = True
      Me.lblSize8.ReplaceApostrophe = False
      Me.lblSize8.ReplaceChar = True
      Me.lblSize8.ReplacePeriod = False
      Me.lblSize8.SelectAllText = False
      Me.lblSize8.Size = New System.Drawing.Size(68, 23)
      Me.lblSize8.TabIndex = 18
      Me.lblSize8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty7
      '
      Me.txtQty7.CharacterOnly = False
      Me.txtQty7.Enabled = False
      Me.txtQty7.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty7.EnterKey = False
      Me.txtQty7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty7.Location = New System.Drawing.Point(260, 323)
      Me.txtQty7.Mandatory = False
      Me.txtQty7.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty7.Name = "txtQty7"
      Me.txtQty7.NumericOnly = False
      Me.txtQty7.ReplaceApostrophe = False
      Me.txtQty7.ReplaceChar = True
      Me.txtQty7.ReplacePeriod = False
      Me.txtQty7.SelectAllText = True
      Me.txtQty7.Size = New System.Drawing.Size(68, 23)
      Me.txtQty7.TabIndex = 17
      Me.txtQty7.Text = "0"
      Me.txtQty7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize7
      '
      Me.lblSize7.BackColor = System.Drawing.Color.Snow
      Me.lblSize7.CharacterOnly = False
      Me.lblSize7.Enabled = False
      Me.lblSize7.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize7.EnterKey = False
      Me.lblSize7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize7.Location = New System.Drawing.Point(260, 288)
      Me.lblSize7.Mandatory = False
      Me.lblSize7.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize7.Name = "lblSize7"
      Me.lblSize7.NumericOnly = True
      Me.lblSize7.ReadOnly = True
      Me.lblSize7.ReplaceApostrophe = False
      Me.lblSize7.ReplaceChar = True
      Me.lblSize7.ReplacePeriod = False
      Me.lblSize7.SelectAllText = False
      Me.lblSize7.Size = New System.Drawing.Size(68, 23)
      Me.lblSize7.TabIndex = 16
      Me.lblSize7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty6
      '
      Me.txtQty6.CharacterOnly = False
      Me.txtQty6.Enabled = False
      Me.txtQty6.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty6.EnterKey = False
      Me.txtQty6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty6.Location = New System.Drawing.Point(184, 323)
      Me.txtQty6.Mandatory = False
      Me.txtQty6.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty6.Name = "txtQty6"
      Me.txtQty6.NumericOnly = False
      Me.txtQty6.ReplaceApostrophe = False
      Me.txtQty6.ReplaceChar = True
      Me.txtQty6.ReplacePeriod = False
      Me.txtQty6.SelectAllText = True
      Me.txtQty6.Size = New System.Drawing.Size(68, 23)
      Me.txtQty6.TabIndex = 15
      Me.txtQty6.Text = "0"
      Me.txtQty6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize6
      '
      Me.lblSize6.BackColor = System.Drawing.Color.Snow
      Me.lblSize6.CharacterOnly = False
      Me.lblSize6.Enabled = False
      Me.lblSize6.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize6.EnterKey = False
      Me.lblSize6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize6.Location = New System.Drawing.Point(184, 288)
      Me.lblSize6.Mandatory = False
      Me.lblSize6.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize6.Name = "lblSize6"
      Me.lblSize6.NumericOnly = True
      Me.lblSize6.ReadOnly = True
      Me.lblSize6.ReplaceApostrophe = False
      Me.lblSize6.ReplaceChar = True
      Me.lblSize6.ReplacePeriod = False
      Me.lblSize6.SelectAllText = False
      Me.lblSize6.Size = New System.Drawing.Size(68, 23)
      Me.lblSize6.TabIndex = 14
      Me.lblSize6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label6
      '
      Me.Label6.AutoSize = True
      Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.Color.Black
      Me.Label6.Location = New System.Drawing.Point(30, 326)
      Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(70, 16)
      Me.Label6.TabIndex = 365
      Me.Label6.Text = "Quantity:"
      '
      'Label7
      '
      Me.Label7.AutoSize = True
      Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label7.ForeColor = System.Drawing.Color.Black
      Me.Label7.Location = New System.Drawing.Point(30, 291)
      Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(40, 16)
      Me.Label7.TabIndex = 364
      Me.Label7.Text = "Size:"
      '
      'txtQty5
      '
      Me.txtQty5.CharacterOnly = False
      Me.txtQty5.Enabled = False
      Me.txtQty5.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty5.EnterKey = False
      Me.txtQty5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty5.Location = New System.Drawing.Point(108, 323)
      Me.txtQty5.Mandatory = False
      Me.txtQty5.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty5.Name = "txtQty5"
      Me.txtQty5.NumericOnly = False
      Me.txtQty5.ReplaceApostrophe = False
      Me.txtQty5.ReplaceChar = True
      Me.txtQty5.ReplacePeriod = False
      Me.txtQty5.SelectAllText = True
      Me.txtQty5.Size = New System.Drawing.Size(68, 23)
      Me.txtQty5.TabIndex = 13
      Me.txtQty5.Text = "0"
      Me.txtQty5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize5
      '
      Me.lblSize5.BackColor = System.Drawing.Color.Snow
      Me.lblSize5.CharacterOnly = False
      Me.lblSize5.Enabled = False
      Me.lblSize5.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize5.EnterKey = False
      Me.lblSize5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize5.Location = New System.Drawing.Point(108, 288)
      Me.lblSize5.Mandatory = False
      Me.lblSize5.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize5.Name = "lblSize5"
      Me.lblSize5.NumericOnly = True
      Me.lblSize5.ReadOnly = True
      Me.lblSize5.ReplaceApostrophe = False
      Me.lblSize5.ReplaceChar = True
      Me.lblSize5.ReplacePeriod = False
      Me.lblSize5.SelectAllText = False
      Me.lblSize5.Size = New System.Drawing.Size(68, 23)
      Me.lblSize5.TabIndex = 12
      Me.lblSize5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty4
      '
      Me.txtQty4.CharacterOnly = False
      Me.txtQty4.Enabled = False
      Me.txtQty4.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty4.EnterKey = False
      Me.txtQty4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty4.Location = New System.Drawing.Point(412, 240)
      Me.txtQty4.Mandatory = False
      Me.txtQty4.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty4.Name = "txtQty4"
      Me.txtQty4.NumericOnly = False
      Me.txtQty4.ReplaceApostrophe = False
      Me.txtQty4.ReplaceChar = True
      Me.txtQty4.ReplacePeriod = False
      Me.txtQty4.SelectAllText = True
      Me.txtQty4.Size = New System.Drawing.Size(68, 23)
      Me.txtQty4.TabIndex = 11
      Me.txtQty4.Text = "0"
      Me.txtQty4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize4
      '
      Me.lblSize4.BackColor = System.Drawing.Color.Snow
      Me.lblSize4.CharacterOnly = False
      Me.lblSize4.Enabled = False
      Me.lblSize4.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize4.EnterKey = False
      Me.lblSize4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize4.Location = New System.Drawing.Point(412, 206)
      Me.lblSize4.Mandatory = False
      Me.lblSize4.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize4.Name = "lblSize4"
      Me.lblSize4.NumericOnly = True
      Me.lblSize4.ReadOnly = True
      Me.lblSize4.ReplaceApostrophe = False
      Me.lblSize4.ReplaceChar = True
      Me.lblSize4.ReplacePeriod = False
      Me.lblSize4.SelectAllText = False
      Me.lblSize4.Size = New System.Drawing.Size(68, 23)
      Me.lblSize4.TabIndex = 10
      Me.lblSize4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty3
      '
      Me.txtQty3.CharacterOnly = False
      Me.txtQty3.Enabled = False
      Me.txtQty3.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty3.EnterKey = False
      Me.txtQty3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty3.Location = New System.Drawing.Point(336, 240)
      Me.txtQty3.Mandatory = False
      Me.txtQty3.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty3.Name = "txtQty3"
      Me.txtQty3.NumericOnly = False
      Me.txtQty3.ReplaceApostrophe = False
      Me.txtQty3.ReplaceChar = True
      Me.txtQty3.ReplacePeriod = False
      Me.txtQty3.SelectAllText = True
      Me.txtQty3.Size = New System.Drawing.Size(68, 23)
      Me.txtQty3.TabIndex = 9
      Me.txtQty3.Text = "0"
      Me.txtQty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize3
      '
      Me.lblSize3.BackColor = System.Drawing.Color.Snow
      Me.lblSize3.CharacterOnly = False
      Me.lblSize3.Enabled = False
      Me.lblSize3.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize3.EnterKey = False
      Me.lblSize3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize3.Location = New System.Drawing.Point(336, 206)
      Me.lblSize3.Mandatory = False
      Me.lblSize3.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize3.Name = "lblSize3"
      Me.lblSize3.NumericOnly = True
      Me.lblSize3.ReadOnly = True
      Me.lblSize3.ReplaceApostrophe = False
      Me.lblSize3.ReplaceChar = True
      Me.lblSize3.ReplacePeriod = False
      Me.lblSize3.SelectAllText = False
      Me.lblSize3.Size = New System.Drawing.Size(68, 23)
      Me.lblSize3.TabIndex = 8
      Me.lblSize3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty2
      '
      Me.txtQty2.CharacterOnly = False
      Me.txtQty2.Enabled = False
      Me.txtQty2.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty2.EnterKey = False
      Me.txtQty2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty2.Location = New System.Drawing.Point(260, 240)
      Me.txtQty2.Mandatory = False
      Me.txtQty2.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty2.Name = "txtQty2"
      Me.txtQty2.NumericOnly = False
      Me.txtQty2.ReplaceApostrophe = False
      Me.txtQty2.ReplaceChar = True
      Me.txtQty2.ReplacePeriod = False
      Me.txtQty2.SelectAllText = True
      Me.txtQty2.Size = New System.Drawing.Size(68, 23)
      Me.txtQty2.TabIndex = 7
      Me.txtQty2.Text = "0"
      Me.txtQty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize2
      '
      Me.lblSize2.BackColor = System.Drawing.Color.Snow
      Me.lblSize2.CharacterOnly = False
      Me.lblSize2.Enabled = False
      Me.lblSize2.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize2.EnterKey = False
      Me.lblSize2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize2.Location = New System.Drawing.Point(260, 206)
      Me.lblSize2.Mandatory = False
      Me.lblSize2.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize2.Name = "lblSize2"
      Me.lblSize2.NumericOnly = True
      Me.lblSize2.ReadOnly = True
      Me.lblSize2.ReplaceApostrophe = False
      Me.lblSize2.ReplaceChar = True
      Me.lblSize2.ReplacePeriod = False
      Me.lblSize2.SelectAllText = False
      Me.lblSize2.Size = New System.Drawing.Size(68, 23)
      Me.lblSize2.TabIndex = 6
      Me.lblSize2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty1
      '
      Me.txtQty1.CharacterOnly = False
      Me.txtQty1.Enabled = False
      Me.txtQty1.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty1.EnterKey = False
      Me.txtQty1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty1.Location = New System.Drawing.Point(184, 240)
      Me.txtQty1.Mandatory = False
      Me.txtQty1.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty1.Name = "txtQty1"
      Me.txtQty1.NumericOnly = False
      Me.txtQty1.ReplaceApostrophe = False
      Me.txtQty1.ReplaceChar = True
      Me.txtQty1.ReplacePeriod = False
      Me.txtQty1.SelectAllText = True
      Me.txtQty1.Size = New System.Drawing.Size(68, 23)
      Me.txtQty1.TabIndex = 5
      Me.txtQty1.Text = "0"
      Me.txtQty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize1
      '
      Me.lblSize1.BackColor = System.Drawing.Color.Snow
      Me.lblSize1.CharacterOnly = False
      Me.lblSize1.Enabled = False
      Me.lblSize1.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize1.EnterKey = False
      Me.lblSize1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize1.Location = New System.Drawing.Point(184, 206)
      Me.lblSize1.Mandatory = False
      Me.lblSize1.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize1.Name = "lblSize1"
      Me.lblSize1.NumericOnly = True
      Me.lblSize1.ReadOnly = True
      Me.lblSize1.ReplaceApostrophe = False
      Me.lblSize1.ReplaceChar = True
      Me.lblSize1.ReplacePeriod = False
      Me.lblSize1.SelectAllText = False
      Me.lblSize1.Size = New System.Drawing.Size(68, 23)
      Me.lblSize1.TabIndex = 4
      Me.lblSize1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.ForeColor = System.Drawing.Color.Black
      Me.Label4.Location = New System.Drawing.Point(30, 243)
      Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(70, 16)
      Me.Label4.TabIndex = 353
      Me.Label4.Text = "Quantity:"
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.ForeColor = System.Drawing.Color.Black
      Me.Label3.Location = New System.Drawing.Point(30, 209)
      Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(40, 16)
      Me.Label3.TabIndex = 352
      Me.Label3.Text = "Size:"
      '
      'txtQty0
      '
      Me.txtQty0.CharacterOnly = False
      Me.txtQty0.Enabled = False
      Me.txtQty0.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty0.EnterKey = False
      Me.txtQty0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty0.Location = New System.Drawing.Point(108, 240)
      Me.txtQty0.Mandatory = False
      Me.txtQty0.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty0.Name = "txtQty0"
      Me.txtQty0.NumericOnly = False
      Me.txtQty0.ReplaceApostrophe = False
      Me.txtQty0.ReplaceChar = True
      Me.txtQty0.ReplacePeriod = False
      Me.txtQty0.SelectAllText = True
      Me.txtQty0.Size = New System.Drawing.Size(68, 23)
      Me.txtQty0.TabIndex = 3
      Me.txtQty0.Text = "0"
      Me.txtQty0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize0
      '
      Me.lblSize0.BackColor = System.Drawing.Color.Snow
      Me.lblSize0.CharacterOnly = False
      Me.lblSize0.Enabled = False
      Me.lblSize0.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize0.EnterKey = False
      Me.lblSize0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize0.Location = New System.Drawing.Point(108, 206)
      Me.lblSize0.Mandatory = False
      Me.lblSize0.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize0.Name = "lblSize0"
      Me.lblSize0.NumericOnly = True
      Me.lblSize0.ReadOnly = True
      Me.lblSize0.ReplaceApostrophe = False
      Me.lblSize0.ReplaceChar = True
      Me.lblSize0.ReplacePeriod = False
      Me.lblSize0.SelectAllText = False
      Me.lblSize0.Size = New System.Drawing.Size(68, 23)
      Me.lblSize0.TabIndex = 2
      Me.lblSize0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblStyleName
      '
      Me.lblStyleName.BackColor = System.Drawing.Color.Snow
      Me.lblStyleName.CharacterOnly = False
      Me.lblStyleName.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblStyleName.EnterKey = False
      Me.lblStyleName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblStyleName.Location = New System.Drawing.Point(136, 84)
      Me.lblStyleName.Mandatory = False
      Me.lblStyleName.MandatoryColor = System.Drawing.Color.Empty
      Me.lblStyleName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblStyleName.Name = "lblStyleName"
      Me.lblStyleName.NumericOnly = False
      Me.lblStyleName.ReadOnly = True
      Me.lblStyleName.ReplaceApostrophe = True
      Me.lblStyleName.ReplaceChar = True
      Me.lblStyleName.ReplacePeriod = False
      Me.lblStyleName.SelectAllText = False
      Me.lblStyleName.Size = New System.Drawing.Size(345, 23)
      Me.lblStyleName.TabIndex = 0
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.ForeColor = System.Drawing.Color.Black
      Me.Label2.Location = New System.Drawing.Point(31, 87)
      Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(88, 16)
      Me.Label2.TabIndex = 349
      Me.Label2.Text = "Style Name:"
      '
      'Label1
      '
      Me.Label1.BackColor = System.Drawing.Color.Gainsboro
      Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
      Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
      Me.Label1.Location = New System.Drawing.Point(57, 179)
      Me.Label1.Name = "Label1"
      Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.Label1.Size = New System.Drawing.Size(400, 2)
      Me.Label1.TabIndex = 348
      '
      'barTools
      '
      Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
      Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
      Me.barTools.DockControls.Add(Me.BarDockControl1)
      Me.barTools.DockControls.Add(Me.BarDockControl2)
      Me.barTools.DockControls.Add(Me.BarDockControl3)
      Me.barTools.DockControls.Add(Me.BarDockControl4)
      Me.barTools.Form = Me
      Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnSave, Me.btnHelp})
      Me.barTools.MaxItemId = 22
      Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
      '
      'Bar1
      '
      Me.Bar1.BarName = "barTools"
      Me.Bar1.DockCol = 0
      Me.Bar1.DockRow = 0
      Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
      Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
      Me.Bar1.OptionsBar.AllowQuickCustomization = False
      Me.Bar1.OptionsBar.DisableClose = True
      Me.Bar1.OptionsBar.DisableCustomization = True
      Me.Bar1.OptionsBar.DrawDragBorder = False
      Me.Bar1.OptionsBar.UseWholeRow = True
      Me.Bar1.Text = "Tools"
      '
      'btnSave
      '
      Me.btnSave.Caption = "Save"
      Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
      Me.btnSave.Id = 8
      Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
      Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
      Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
      Me.btnSave.Name = "btnSave"
      Me.btnSave.Tag = ""
      '
      'btnHelp
      '
      Me.btnHelp.Caption = "Help"
      Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
      Me.btnHelp.Id = 13
      Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
      Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
      Me.btnHelp.Name = "btnHelp"
      Me.btnHelp.Tag = ""
      '
      'btnDone
      '
      Me.btnDone.Caption = "Done"
      Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
      Me.btnDone.Id = 2
      Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
      Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
      Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
      Me.btnDone.Name = "btnDone"
      Me.btnDone.Tag = ""
      '
      'BarDockControl1
      '
      Me.BarDockControl1.CausesValidation = False
      Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
      Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
      Me.BarDockControl1.Manager = Me.barTools
      Me.BarDockControl1.Size = New System.Drawing.Size(522, 49)
      '
      'BarDockControl2
      '
      Me.BarDockControl2.CausesValidation = False
      Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.BarDockControl2.Location = New System.Drawing.Point(0, 554)
      Me.BarDockControl2.Manager = Me.barTools
      Me.BarDockControl2.Size = New System.Drawing.Size(522, 0)
      '
      'BarDockControl3
      '
      Me.BarDockControl3.CausesValidation = False
      Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
      Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
      Me.BarDockControl3.Manager = Me.barTools
      Me.BarDockControl3.Size = New System.Drawing.Size(0, 505)
      '
      'BarDockControl4
      '
      Me.BarDockControl4.CausesValidation = False
      Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
      Me.BarDockControl4.Location = New System.Drawing.Point(522, 49)
      Me.BarDockControl4.Manager = Me.barTools
      Me.BarDockControl4.Size = New System.Drawing.Size(0, 505)
      '
      'RepositoryItemCalcEdit1
      '
      Me.RepositoryItemCalcEdit1.AutoHeight = False
      Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
      Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
      '
      'txtQty19
      '
      Me.txtQty19.CharacterOnly = False
      Me.txtQty19.Enabled = False
      Me.txtQty19.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty19.EnterKey = False
      Me.txtQty19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty19.Location = New System.Drawing.Point(412, 497)
      Me.txtQty19.Mandatory = False
      Me.txtQty19.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty19.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty19.Name = "txtQty19"
      Me.txtQty19.NumericOnly = False
      Me.txtQty19.ReplaceApostrophe = False
      Me.txtQty19.ReplaceChar = True
      Me.txtQty19.ReplacePeriod = False
      Me.txtQty19.SelectAllText = True
      Me.txtQty19.Size = New System.Drawing.Size(68, 23)
      Me.txtQty19.TabIndex = 389
      Me.txtQty19.Text = "0"
      Me.txtQty19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize19
      '
      Me.lblSize19.BackColor = System.Drawing.Color.Snow
      Me.lblSize19.CharacterOnly = False
      Me.lblSize19.Enabled = False
      Me.lblSize19.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize19.EnterKey = False
      Me.lblSize19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize19.Location = New System.Drawing.Point(412, 462)
      Me.lblSize19.Mandatory = False
      Me.lblSize19.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize19.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize19.Name = "lblSize19"
      Me.lblSize19.NumericOnly = True
      Me.lblSize19.ReadOnly = True
      Me.lblSize19.ReplaceApostrophe = False
      Me.lblSize19.ReplaceChar = True
      Me.lblSize19.ReplacePeriod = False
      Me.lblSize19.SelectAllText = False
      Me.lblSize19.Size = New System.Drawing.Size(68, 23)
      Me.lblSize19.TabIndex = 388
      Me.lblSize19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty18
      '
      Me.txtQty18.CharacterOnly = False
      Me.txtQty18.Enabled = False
      Me.txtQty18.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty18.EnterKey = False
      Me.txtQty18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty18.Location = New System.Drawing.Point(336, 497)
      Me.txtQty18.Mandatory = False
      Me.txtQty18.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty18.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty18.Name = "txtQty18"
      Me.txtQty18.NumericOnly = False
      Me.txtQty18.ReplaceApostrophe = False
      Me.txtQty18.ReplaceChar = True
      Me.txtQty18.ReplacePeriod = False
      Me.txtQty18.SelectAllText = True
      Me.txtQty18.Size = New System.Drawing.Size(68, 23)
      Me.txtQty18.TabIndex = 387
      Me.txtQty18.Text = "0"
      Me.txtQty18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize18
      '
      Me.lblSize18.BackColor = System.Drawing.Color.Snow
      Me.lblSize18.CharacterOnly = False
      Me.lblSize18.Enabled = False
      Me.lblSize18.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize18.EnterKey = False
      Me.lblSize18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize18.Location = New System.Drawing.Point(336, 462)
      Me.lblSize18.Mandatory = False
      Me.lblSize18.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize18.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize18.Name = "lblSize18"
      Me.lblSize18.NumericOnly = True
      Me.lblSize18.ReadOnly = True
      Me.lblSize18.ReplaceApostrophe = False
      Me.lblSize18.ReplaceChar = True
      Me.lblSize18.ReplacePeriod = False
      Me.lblSize18.SelectAllText = False
      Me.lblSize18.Size = New System.Drawing.Size(68, 23)
      Me.lblSize18.TabIndex = 386
      Me.lblSize18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty17
      '
      Me.txtQty17.CharacterOnly = False
      Me.txtQty17.Enabled = False
      Me.txtQty17.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty17.EnterKey = False
      Me.txtQty17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty17.Location = New System.Drawing.Point(260, 497)
      Me.txtQty17.Mandatory = False
      Me.txtQty17.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty17.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty17.Name = "txtQty17"
      Me.txtQty17.NumericOnly = False
      Me.txtQty17.ReplaceApostrophe = False
      Me.txtQty17.ReplaceChar = True
      Me.txtQty17.ReplacePeriod = False
      Me.txtQty17.SelectAllText = True
      Me.txtQty17.Size = New System.Drawing.Size(68, 23)
      Me.txtQty17.TabIndex = 385
      Me.txtQty17.Text = "0"
      Me.txtQty17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize10
      '
      Me.lblSize10.BackColor = System.Drawing.Color.Snow
      Me.lblSize10.CharacterOnly = False
      Me.lblSize10.Enabled = False
      Me.lblSize10.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize10.EnterKey = False
      Me.lblSize10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize10.Location = New System.Drawing.Point(108, 375)
      Me.lblSize10.Mandatory = False
      Me.lblSize10.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize10.Name = "lblSize10"
      Me.lblSize10.NumericOnly = True
      Me.lblSize10.ReadOnly = True
      Me.lblSize10.ReplaceApostrophe = False
      Me.lblSize10.ReplaceChar = True
      Me.lblSize10.ReplacePeriod = False
      Me.lblSize10.SelectAllText = False
      Me.lblSize10.Size = New System.Drawing.Size(68, 23)
      Me.lblSize10.TabIndex = 370
      Me.lblSize10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize17
      '
      Me.lblSize17.BackColor = System.Drawing.Color.Snow
      Me.lblSize17.CharacterOnly = False
      Me.lblSize17.Enabled = False
      Me.lblSize17.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize17.EnterKey = False
      Me.lblSize17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize17.Location = New System.Drawing.Point(260, 462)
      Me.lblSize17.Mandatory = False
      Me.lblSize17.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize17.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize17.Name = "lblSize17"
      Me.lblSize17.NumericOnly = True
      Me.lblSize17.ReadOnly = True
      Me.lblSize17.ReplaceApostrophe = False
      Me.lblSize17.ReplaceChar = True
      Me.lblSize17.ReplacePeriod = False
      Me.lblSize17.SelectAllText = False
      Me.lblSize17.Size = New System.Drawing.Size(68, 23)
      Me.lblSize17.TabIndex = 384
      Me.lblSize17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty10
      '
      Me.txtQty10.CharacterOnly = False
      Me.txtQty10.Enabled = False
      Me.txtQty10.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty10.EnterKey = False
      Me.txtQty10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty10.Location = New System.Drawing.Point(108, 409)
      Me.txtQty10.Mandatory = False
      Me.txtQty10.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty10.Name = "txtQty10"
      Me.txtQty10.NumericOnly = False
      Me.txtQty10.ReplaceApostrophe = False
      Me.txtQty10.ReplaceChar = True
      Me.txtQty10.ReplacePeriod = False
      Me.txtQty10.SelectAllText = True
      Me.txtQty10.Size = New System.Drawing.Size(68, 23)
      Me.txtQty10.TabIndex = 371
      Me.txtQty10.Text = "0"
      Me.txtQty10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty16
      '
      Me.txtQty16.CharacterOnly = False
      Me.txtQty16.Enabled = False
      Me.txtQty16.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty16.EnterKey = False
      Me.txtQty16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty16.Location = New System.Drawing.Point(184, 497)
      Me.txtQty16.Mandatory = False
      Me.txtQty16.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty16.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty16.Name = "txtQty16"
      Me.txtQty16.NumericOnly = False
      Me.txtQty16.ReplaceApostrophe = False
      Me.txtQty16.ReplaceChar = True
      Me.txtQty16.ReplacePeriod = False
      Me.txtQty16.SelectAllText = True
      Me.txtQty16.Size = New System.Drawing.Size(68, 23)
      Me.txtQty16.TabIndex = 383
      Me.txtQty16.Text = "0"
      Me.txtQty16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label5
      '
      Me.Label5.AutoSize = True
      Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.Color.Black
      Me.Label5.Location = New System.Drawing.Point(30, 378)
      Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(40, 16)
      Me.Label5.TabIndex = 390
      Me.Label5.Text = "Size:"
      '
      'lblSize16
      '
      Me.lblSize16.BackColor = System.Drawing.Color.Snow
      Me.lblSize16.CharacterOnly = False
      Me.lblSize16.Enabled = False
      Me.lblSize16.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize16.EnterKey = False
      Me.lblSize16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize16.Location = New System.Drawing.Point(184, 462)
      Me.lblSize16.Mandatory = False
      Me.lblSize16.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize16.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize16.Name = "lblSize16"
      Me.lblSize16.NumericOnly = True
      Me.lblSize16.ReadOnly = True
      Me.lblSize16.ReplaceApostrophe = False
      Me.lblSize16.ReplaceChar = True
      Me.lblSize16.ReplacePeriod = False
      Me.lblSize16.SelectAllText = False
      Me.lblSize16.Size = New System.Drawing.Size(68, 23)
      Me.lblSize16.TabIndex = 382
      Me.lblSize16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label8
      '
      Me.Label8.AutoSize = True
      Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label8.ForeColor = System.Drawing.Color.Black
      Me.Label8.Location = New System.Drawing.Point(30, 412)
      Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(70, 16)
      Me.Label8.TabIndex = 391
      Me.Label8.Text = "Quantity:"
      '
      'Label9
      '
      Me.Label9.AutoSize = True
      Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label9.ForeColor = System.Drawing.Color.Black
      Me.Label9.Location = New System.Drawing.Point(30, 500)
      Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(70, 16)
      Me.Label9.TabIndex = 393
      Me.Label9.Text = "Quantity:"
      '
      'lblSize11
      '
      Me.lblSize11.BackColor = System.Drawing.Color.Snow
      Me.lblSize11.CharacterOnly = False
      Me.lblSize11.Enabled = False
      Me.lblSize11.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize11.EnterKey = False
      Me.lblSize11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize11.Location = New System.Drawing.Point(184, 375)
      Me.lblSize11.Mandatory = False
      Me.lblSize11.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize11.Name = "lblSize11"
      Me.lblSize11.NumericOnly = True
      Me.lblSize11.ReadOnly = True
      Me.lblSize11.ReplaceApostrophe = False
      Me.lblSize11.ReplaceChar = True
      Me.lblSize11.ReplacePeriod = False
      Me.lblSize11.SelectAllText = False
      Me.lblSize11.Size = New System.Drawing.Size(68, 23)
      Me.lblSize11.TabIndex = 372
      Me.lblSize11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Label10
      '
      Me.Label10.AutoSize = True
      Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label10.ForeColor = System.Drawing.Color.Black
      Me.Label10.Location = New System.Drawing.Point(30, 465)
      Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(40, 16)
      Me.Label10.TabIndex = 392
      Me.Label10.Text = "Size:"
      '
      'txtQty11
      '
      Me.txtQty11.CharacterOnly = False
      Me.txtQty11.Enabled = False
      Me.txtQty11.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty11.EnterKey = False
      Me.txtQty11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty11.Location = New System.Drawing.Point(184, 409)
      Me.txtQty11.Mandatory = False
      Me.txtQty11.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty11.Name = "txtQty11"
      Me.txtQty11.NumericOnly = False
      Me.txtQty11.ReplaceApostrophe = False
      Me.txtQty11.ReplaceChar = True
      Me.txtQty11.ReplacePeriod = False
      Me.txtQty11.SelectAllText = True
      Me.txtQty11.Size = New System.Drawing.Size(68, 23)
      Me.txtQty11.TabIndex = 373
      Me.txtQty11.Text = "0"
      Me.txtQty11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty15
      '
      Me.txtQty15.CharacterOnly = False
      Me.txtQty15.Enabled = False
      Me.txtQty15.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty15.EnterKey = False
      Me.txtQty15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty15.Location = New System.Drawing.Point(108, 497)
      Me.txtQty15.Mandatory = False
      Me.txtQty15.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty15.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty15.Name = "txtQty15"
      Me.txtQty15.NumericOnly = False
      Me.txtQty15.ReplaceApostrophe = False
      Me.txtQty15.ReplaceChar = True
      Me.txtQty15.ReplacePeriod = False
      Me.txtQty15.SelectAllText = True
      Me.txtQty15.Size = New System.Drawing.Size(68, 23)
      Me.txtQty15.TabIndex = 381
      Me.txtQty15.Text = "0"
      Me.txtQty15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize12
      '
      Me.lblSize12.BackColor = System.Drawing.Color.Snow
      Me.lblSize12.CharacterOnly = False
      Me.lblSize12.Enabled = False
      Me.lblSize12.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize12.EnterKey = False
      Me.lblSize12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize12.Location = New System.Drawing.Point(260, 375)
      Me.lblSize12.Mandatory = False
      Me.lblSize12.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize12.Name = "lblSize12"
      Me.lblSize12.NumericOnly = True
      Me.lblSize12.ReadOnly = True
      Me.lblSize12.ReplaceApostrophe = False
      Me.lblSize12.ReplaceChar = True
      Me.lblSize12.ReplacePeriod = False
      Me.lblSize12.SelectAllText = False
      Me.lblSize12.Size = New System.Drawing.Size(68, 23)
      Me.lblSize12.TabIndex = 374
      Me.lblSize12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize15
      '
      Me.lblSize15.BackColor = System.Drawing.Color.Snow
      Me.lblSize15.CharacterOnly = False
      Me.lblSize15.Enabled = False
      Me.lblSize15.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize15.EnterKey = False
      Me.lblSize15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize15.Location = New System.Drawing.Point(108, 462)
      Me.lblSize15.Mandatory = False
      Me.lblSize15.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize15.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize15.Name = "lblSize15"
      Me.lblSize15.NumericOnly = True
      Me.lblSize15.ReadOnly = True
      Me.lblSize15.ReplaceApostrophe = False
      Me.lblSize15.ReplaceChar = True
      Me.lblSize15.ReplacePeriod = False
      Me.lblSize15.SelectAllText = False
      Me.lblSize15.Size = New System.Drawing.Size(68, 23)
      Me.lblSize15.TabIndex = 380
      Me.lblSize15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty12
      '
      Me.txtQty12.CharacterOnly = False
      Me.txtQty12.Enabled = False
      Me.txtQty12.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty12.EnterKey = False
      Me.txtQty12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty12.Location = New System.Drawing.Point(260, 409)
      Me.txtQty12.Mandatory = False
      Me.txtQty12.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty12.Name = "txtQty12"
      Me.txtQty12.NumericOnly = False
      Me.txtQty12.ReplaceApostrophe = False
      Me.txtQty12.ReplaceChar = True
      Me.txtQty12.ReplacePeriod = False
      Me.txtQty12.SelectAllText = True
      Me.txtQty12.Size = New System.Drawing.Size(68, 23)
      Me.txtQty12.TabIndex = 375
      Me.txtQty12.Text = "0"
      Me.txtQty12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty14
      '
      Me.txtQty14.CharacterOnly = False
      Me.txtQty14.Enabled = False
      Me.txtQty14.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty14.EnterKey = False
      Me.txtQty14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty14.Location = New System.Drawing.Point(412, 409)
      Me.txtQty14.Mandatory = False
      Me.txtQty14.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty14.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty14.Name = "txtQty14"
      Me.txtQty14.NumericOnly = False
      Me.txtQty14.ReplaceApostrophe = False
      Me.txtQty14.ReplaceChar = True
      Me.txtQty14.ReplacePeriod = False
      Me.txtQty14.SelectAllText = True
      Me.txtQty14.Size = New System.Drawing.Size(68, 23)
      Me.txtQty14.TabIndex = 379
      Me.txtQty14.Text = "0"
      Me.txtQty14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize13
      '
      Me.lblSize13.BackColor = System.Drawing.Color.Snow
      Me.lblSize13.CharacterOnly = False
      Me.lblSize13.Enabled = False
      Me.lblSize13.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize13.EnterKey = False
      Me.lblSize13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize13.Location = New System.Drawing.Point(336, 375)
      Me.lblSize13.Mandatory = False
      Me.lblSize13.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize13.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize13.Name = "lblSize13"
      Me.lblSize13.NumericOnly = True
      Me.lblSize13.ReadOnly = True
      Me.lblSize13.ReplaceApostrophe = False
      Me.lblSize13.ReplaceChar = True
      Me.lblSize13.ReplacePeriod = False
      Me.lblSize13.SelectAllText = False
      Me.lblSize13.Size = New System.Drawing.Size(68, 23)
      Me.lblSize13.TabIndex = 376
      Me.lblSize13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSize14
      '
      Me.lblSize14.BackColor = System.Drawing.Color.Snow
      Me.lblSize14.CharacterOnly = False
      Me.lblSize14.Enabled = False
      Me.lblSize14.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSize14.EnterKey = False
      Me.lblSize14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSize14.Location = New System.Drawing.Point(412, 375)
      Me.lblSize14.Mandatory = False
      Me.lblSize14.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSize14.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSize14.Name = "lblSize14"
      Me.lblSize14.NumericOnly = True
      Me.lblSize14.ReadOnly = True
      Me.lblSize14.ReplaceApostrophe = False
      Me.lblSize14.ReplaceChar = True
      Me.lblSize14.ReplacePeriod = False
      Me.lblSize14.SelectAllText = False
      Me.lblSize14.Size = New System.Drawing.Size(68, 23)
      Me.lblSize14.TabIndex = 378
      Me.lblSize14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtQty13
      '
      Me.txtQty13.CharacterOnly = False
      Me.txtQty13.Enabled = False
      Me.txtQty13.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.txtQty13.EnterKey = False
      Me.txtQty13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtQty13.Location = New System.Drawing.Point(336, 409)
      Me.txtQty13.Mandatory = False
      Me.txtQty13.MandatoryColor = System.Drawing.Color.Empty
      Me.txtQty13.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.txtQty13.Name = "txtQty13"
      Me.txtQty13.NumericOnly = False
      Me.txtQty13.ReplaceApostrophe = False
      Me.txtQty13.ReplaceChar = True
      Me.txtQty13.ReplacePeriod = False
      Me.txtQty13.SelectAllText = True
      Me.txtQty13.Size = New System.Drawing.Size(68, 23)
      Me.txtQty13.TabIndex = 377
      Me.txtQty13.Text = "0"
      Me.txtQty13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lblSizeRange
      '
      Me.lblSizeRange.BackColor = System.Drawing.Color.Snow
      Me.lblSizeRange.CharacterOnly = False
      Me.lblSizeRange.EnterFocusColor = System.Drawing.Color.LemonChiffon
      Me.lblSizeRange.EnterKey = False
      Me.lblSizeRange.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSizeRange.Location = New System.Drawing.Point(136, 120)
      Me.lblSizeRange.Mandatory = False
      Me.lblSizeRange.MandatoryColor = System.Drawing.Color.Empty
      Me.lblSizeRange.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
      Me.lblSizeRange.Name = "lblSizeRange"
      Me.lblSizeRange.NumericOnly = False
      Me.lblSizeRange.ReadOnly = True
      Me.lblSizeRange.ReplaceApostrophe = True
      Me.lblSizeRange.ReplaceChar = True
      Me.lblSizeRange.ReplacePeriod = False
      Me.lblSizeRange.SelectAllText = False
      Me.lblSizeRange.Size = New System.Drawing.Size(345, 23)
      Me.lblSizeRange.TabIndex = 394
      '
      'Label11
      '
      Me.Label11.AutoSize = True
      Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label11.ForeColor = System.Drawing.Color.Black
      Me.Label11.Location = New System.Drawing.Point(31, 123)
      Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(85, 16)
      Me.Label11.TabIndex = 395
      Me.Label11.Text = "Size Range:"
      '
      'frmSizeQty
      '
      Me.Appearance.BackColor = System.Drawing.Color.White
      Me.Appearance.Options.UseBackColor = True
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(522, 554)
      Me.Controls.Add(Me.lblSizeRange)
      Me.Controls.Add(Me.Label11)
      Me.Controls.Add(Me.txtQty19)
      Me.Controls.Add(Me.lblSize19)
      Me.Controls.Add(Me.txtQty18)
      Me.Controls.Add(Me.lblSize18)
      Me.Controls.Add(Me.txtQty17)
      Me.Controls.Add(Me.lblSize10)
      Me.Controls.Add(Me.lblSize17)
      Me.Controls.Add(Me.txtQty10)
      Me.Controls.Add(Me.txtQty16)
      Me.Controls.Add(Me.Label5)
      Me.Controls.Add(Me.lblSize16)
      Me.Controls.Add(Me.Label8)
      Me.Controls.Add(Me.Label9)
      Me.Controls.Add(Me.lblSize11)
      Me.Controls.Add(Me.Label10)
      Me.Controls.Add(Me.txtQty11)
      Me.Controls.Add(Me.txtQty15)
      Me.Controls.Add(Me.lblSize12)
      Me.Controls.Add(Me.lblSize15)
      Me.Controls.Add(Me.txtQty12)
      Me.Controls.Add(Me.txtQty14)
      Me.Controls.Add(Me.lblSize13)
      Me.Controls.Add(Me.lblSize14)
      Me.Controls.Add(Me.txtQty13)
      Me.Controls.Add(Me.txtQty9)
      Me.Controls.Add(Me.lblSize9)
      Me.Controls.Add(Me.lblStyleName)
      Me.Controls.Add(Me.txtQty8)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.lblSize8)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.txtQty7)
      Me.Controls.Add(Me.lblSize0)
      Me.Controls.Add(Me.lblSize7)
      Me.Controls.Add(Me.txtQty0)
      Me.Controls.Add(Me.txtQty6)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.lblSize6)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.Label6)
      Me.Controls.Add(Me.lblSize1)
      Me.Controls.Add(Me.Label7)
      Me.Controls.Add(Me.txtQty1)
      Me.Controls.Add(Me.txtQty5)
      Me.Controls.Add(Me.lblSize2)
      Me.Controls.Add(Me.lblSize5)
      Me.Controls.Add(Me.txtQty2)
      Me.Controls.Add(Me.txtQty4)
      Me.Controls.Add(Me.lblSize3)
      Me.Controls.Add(Me.lblSize4)
      Me.Controls.Add(Me.txtQty3)
      Me.Controls.Add(Me.BarDockControl3)
      Me.Controls.Add(Me.BarDockControl4)
      Me.Controls.Add(Me.BarDockControl2)
      Me.Controls.Add(Me.BarDockControl1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "frmSizeQty"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Quantity by Size"
      CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

End Sub
    Friend WithEvents lblStyleName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSize0 As FocusedTextBox.FocusedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQty9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtQty5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQty0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents txtQty19 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize19 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty18 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize18 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty17 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize17 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty16 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSize16 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSize11 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtQty11 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty15 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize12 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize15 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty12 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty14 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize13 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSize14 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtQty13 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblSizeRange As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
