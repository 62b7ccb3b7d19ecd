Partial Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.txtMilestone0.ReplaceApostrophe = False
        Me.txtMilestone0.ReplaceChar = True
        Me.txtMilestone0.ReplacePeriod = False
        Me.txtMilestone0.SelectAllText = False
        Me.txtMilestone0.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone0.TabIndex = 372
        Me.txtMilestone0.Tag = "0"
        Me.txtMilestone0.Text = "Style Initiated"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(446, 20)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(103, 16)
        Me.Label25.TabIndex = 371
        Me.Label25.Text = "Completed By:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(330, 19)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 16)
        Me.Label24.TabIndex = 370
        Me.Label24.Text = "Completed:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(49, 20)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 369
        Me.Label5.Text = "Milestone"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(215, 19)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 16)
        Me.Label23.TabIndex = 369
        Me.Label23.Text = "Target:"
        '
        'chkUse11
        '
        Me.chkUse11.Location = New System.Drawing.Point(19, 334)
        Me.chkUse11.Name = "chkUse11"
        Me.chkUse11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse11.Properties.Appearance.Options.UseFont = True
        Me.chkUse11.Properties.Caption = ""
        Me.chkUse11.Size = New System.Drawing.Size(23, 19)
        Me.chkUse11.TabIndex = 368
        Me.chkUse11.TabStop = False
        Me.chkUse11.Tag = "11"
        '
        'chkUse10
        '
        Me.chkUse10.Location = New System.Drawing.Point(19, 309)
        Me.chkUse10.Name = "chkUse10"
        Me.chkUse10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse10.Properties.Appearance.Options.UseFont = True
        Me.chkUse10.Properties.Caption = ""
        Me.chkUse10.Size = New System.Drawing.Size(23, 19)
        Me.chkUse10.TabIndex = 368
        Me.chkUse10.TabStop = False
        Me.chkUse10.Tag = "10"
        '
        'chkUse9
        '
        Me.chkUse9.Location = New System.Drawing.Point(19, 282)
        Me.chkUse9.Name = "chkUse9"
        Me.chkUse9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse9.Properties.Appearance.Options.UseFont = True
        Me.chkUse9.Properties.Caption = ""
        Me.chkUse9.Size = New System.Drawing.Size(23, 19)
        Me.chkUse9.TabIndex = 368
        Me.chkUse9.TabStop = False
        Me.chkUse9.Tag = "9"
        '
        'chkUse8
        '
        Me.chkUse8.Location = New System.Drawing.Point(19, 256)
        Me.chkUse8.Name = "chkUse8"
        Me.chkUse8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse8.Properties.Appearance.Options.UseFont = True
        Me.chkUse8.Properties.Caption = ""
        Me.chkUse8.Size = New System.Drawing.Size(23, 19)
        Me.chkUse8.TabIndex = 368
        Me.chkUse8.TabStop = False
        Me.chkUse8.Tag = "8"
        '
        'chkUse7
        '
        Me.chkUse7.Location = New System.Drawing.Point(19, 231)
        Me.chkUse7.Name = "chkUse7"
        Me.chkUse7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse7.Properties.Appearance.Options.UseFont = True
        Me.chkUse7.Properties.Caption = ""
        Me.chkUse7.Size = New System.Drawing.Size(23, 19)
        Me.chkUse7.TabIndex = 368
        Me.chkUse7.TabStop = False
        Me.chkUse7.Tag = "7"
        '
        'chkUse6
        '
        Me.chkUse6.Location = New System.Drawing.Point(19, 203)
        Me.chkUse6.Name = "chkUse6"
        Me.chkUse6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse6.Properties.Appearance.Options.UseFont = True
        Me.chkUse6.Properties.Caption = ""
        Me.chkUse6.Size = New System.Drawing.Size(23, 19)
        Me.chkUse6.TabIndex = 368
        Me.chkUse6.TabStop = False
        Me.chkUse6.Tag = "6"
        '
        'chkUse5
        '
        Me.chkUse5.Location = New System.Drawing.Point(19, 176)
        Me.chkUse5.Name = "chkUse5"
        Me.chkUse5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse5.Properties.Appearance.Options.UseFont = True
        Me.chkUse5.Properties.Caption = ""
        Me.chkUse5.Size = New System.Drawing.Size(23, 19)
        Me.chkUse5.TabIndex = 368
        Me.chkUse5.TabStop = False
        Me.chkUse5.Tag = "5"
        '
        'chkUse4
        '
        Me.chkUse4.Location = New System.Drawing.Point(19, 149)
        Me.chkUse4.Name = "chkUse4"
        Me.chkUse4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse4.Properties.Appearance.Options.UseFont = True
        Me.chkUse4.Properties.Caption = ""
        Me.chkUse4.Size = New System.Drawing.Size(23, 19)
        Me.chkUse4.TabIndex = 368
        Me.chkUse4.TabStop = False
        Me.chkUse4.Tag = "4"
        '
        'chkUse3
        '
        Me.chkUse3.Location = New System.Drawing.Point(19, 123)
        Me.chkUse3.Name = "chkUse3"
        Me.chkUse3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse3.Properties.Appearance.Options.UseFont = True
        Me.chkUse3.Properties.Caption = ""
        Me.chkUse3.Size = New System.Drawing.Size(23, 19)
        Me.chkUse3.TabIndex = 368
        Me.chkUse3.TabStop = False
        Me.chkUse3.Tag = "3"
        '
        'chkUse2
        '
        Me.chkUse2.Location = New System.Drawing.Point(19, 96)
        Me.chkUse2.Name = "chkUse2"
        Me.chkUse2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse2.Properties.Appearance.Options.UseFont = True
        Me.chkUse2.Properties.Caption = ""
        Me.chkUse2.Size = New System.Drawing.Size(23, 19)
        Me.chkUse2.TabIndex = 368
        Me.chkUse2.TabStop = False
        Me.chkUse2.Tag = "2"
        '
        'chkUse1
        '
        Me.chkUse1.Location = New System.Drawing.Point(19, 69)
        Me.chkUse1.Name = "chkUse1"
        Me.chkUse1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse1.Properties.Appearance.Options.UseFont = True
        Me.chkUse1.Properties.Caption = ""
        Me.chkUse1.Size = New System.Drawing.Size(23, 19)
        Me.chkUse1.TabIndex = 368
        Me.chkUse1.TabStop = False
        Me.chkUse1.Tag = "1"
        '
        'chkUse0
        '
        Me.chkUse0.Location = New System.Drawing.Point(19, 43)
        Me.chkUse0.Name = "chkUse0"
        Me.chkUse0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUse0.Properties.Appearance.Options.UseFont = True
        Me.chkUse0.Properties.Caption = ""
        Me.chkUse0.Size = New System.Drawing.Size(23, 19)
        Me.chkUse0.TabIndex = 368
        Me.chkUse0.TabStop = False
        Me.chkUse0.Tag = "0"
        '
        'dtDone11
        '
        Me.dtDone11.EditValue = Nothing
        Me.dtDone11.Enabled = False
        Me.dtDone11.Location = New System.Drawing.Point(333, 336)
        Me.dtDone11.Name = "dtDone11"
        Me.dtDone11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone11.Properties.Appearance.Options.UseFont = True
        Me.dtDone11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone11.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone11.Size = New System.Drawing.Size(109, 22)
        Me.dtDone11.TabIndex = 367
        Me.dtDone11.Tag = "11"
        '
        'dtTarget11
        '
        Me.dtTarget11.EditValue = Nothing
        Me.dtTarget11.Enabled = False
        Me.dtTarget11.Location = New System.Drawing.Point(218, 336)
        Me.dtTarget11.Name = "dtTarget11"
        Me.dtTarget11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget11.Properties.Appearance.Options.UseFont = True
        Me.dtTarget11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget11.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget11.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget11.TabIndex = 366
        Me.dtTarget11.Tag = "11"
        '
        'dtDone10
        '
        Me.dtDone10.EditValue = Nothing
        Me.dtDone10.Enabled = False
        Me.dtDone10.Location = New System.Drawing.Point(333, 311)
        Me.dtDone10.Name = "dtDone10"
        Me.dtDone10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone10.Properties.Appearance.Options.UseFont = True
        Me.dtDone10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone10.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone10.Size = New System.Drawing.Size(109, 22)
        Me.dtDone10.TabIndex = 367
        Me.dtDone10.Tag = "10"
        '
        'dtTarget10
        '
        Me.dtTarget10.EditValue = Nothing
        Me.dtTarget10.Enabled = False
        Me.dtTarget10.Location = New System.Drawing.Point(218, 311)
        Me.dtTarget10.Name = "dtTarget10"
        Me.dtTarget10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget10.Properties.Appearance.Options.UseFont = True
        Me.dtTarget10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget10.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget10.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget10.TabIndex = 366
        Me.dtTarget10.Tag = "10"
        '
        'dtDone9
        '
        Me.dtDone9.EditValue = Nothing
        Me.dtDone9.Enabled = False
        Me.dtDone9.Location = New System.Drawing.Point(333, 284)
        Me.dtDone9.Name = "dtDone9"
        Me.dtDone9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone9.Properties.Appearance.Options.UseFont = True
        Me.dtDone9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone9.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone9.Size = New System.Drawing.Size(109, 22)
        Me.dtDone9.TabIndex = 367
        Me.dtDone9.Tag = "9"
        '
        'dtTarget9
        '
        Me.dtTarget9.EditValue = Nothing
        Me.dtTarget9.Enabled = False
        Me.dtTarget9.Location = New System.Drawing.Point(218, 284)
        Me.dtTarget9.Name = "dtTarget9"
        Me.dtTarget9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget9.Properties.Appearance.Options.UseFont = True
        Me.dtTarget9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget9.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget9.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget9.TabIndex = 366
        Me.dtTarget9.Tag = "9"
        '
        'dtDone8
        '
        Me.dtDone8.EditValue = Nothing
        Me.dtDone8.Enabled = False
        Me.dtDone8.Location = New System.Drawing.Point(333, 258)
        Me.dtDone8.Name = "dtDone8"
        Me.dtDone8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone8.Properties.Appearance.Options.UseFont = True
        Me.dtDone8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone8.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone8.Size = New System.Drawing.Size(109, 22)
        Me.dtDone8.TabIndex = 367
        Me.dtDone8.Tag = "8"
        '
        'dtTarget8
        '
        Me.dtTarget8.EditValue = Nothing
        Me.dtTarget8.Enabled = False
        Me.dtTarget8.Location = New System.Drawing.Point(218, 258)
        Me.dtTarget8.Name = "dtTarget8"
        Me.dtTarget8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget8.Properties.Appearance.Options.UseFont = True
        Me.dtTarget8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget8.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget8.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget8.TabIndex = 366
        Me.dtTarget8.Tag = "8"
        '
        'dtDone7
        '
        Me.dtDone7.EditValue = Nothing
        Me.dtDone7.Enabled = False
        Me.dtDone7.Location = New System.Drawing.Point(333, 233)
        Me.dtDone7.Name = "dtDone7"
        Me.dtDone7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone7.Properties.Appearance.Options.UseFont = True
        Me.dtDone7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone7.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone7.Size = New System.Drawing.Size(109, 22)
        Me.dtDone7.TabIndex = 367
        Me.dtDone7.Tag = "7"
        '
        'dtTarget7
        '
        Me.dtTarget7.EditValue = Nothing
        Me.dtTarget7.Enabled = False
        Me.dtTarget7.Location = New System.Drawing.Point(218, 233)
        Me.dtTarget7.Name = "dtTarget7"
        Me.dtTarget7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget7.Properties.Appearance.Options.UseFont = True
        Me.dtTarget7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget7.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget7.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget7.TabIndex = 366
        Me.dtTarget7.Tag = "7"
        '
        'dtDone6
        '
        Me.dtDone6.EditValue = Nothing
        Me.dtDone6.Enabled = False
        Me.dtDone6.Location = New System.Drawing.Point(333, 205)
        Me.dtDone6.Name = "dtDone6"
        Me.dtDone6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone6.Properties.Appearance.Options.UseFont = True
        Me.dtDone6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone6.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone6.Size = New System.Drawing.Size(109, 22)
        Me.dtDone6.TabIndex = 367
        Me.dtDone6.Tag = "6"
        '
        'dtTarget6
        '
        Me.dtTarget6.EditValue = Nothing
        Me.dtTarget6.Enabled = False
        Me.dtTarget6.Location = New System.Drawing.Point(218, 205)
        Me.dtTarget6.Name = "dtTarget6"
        Me.dtTarget6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget6.Properties.Appearance.Options.UseFont = True
        Me.dtTarget6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget6.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget6.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget6.TabIndex = 366
        Me.dtTarget6.Tag = "6"
        '
        'dtDone5
        '
        Me.dtDone5.EditValue = Nothing
        Me.dtDone5.Enabled = False
        Me.dtDone5.Location = New System.Drawing.Point(333, 178)
        Me.dtDone5.Name = "dtDone5"
        Me.dtDone5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone5.Properties.Appearance.Options.UseFont = True
        Me.dtDone5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone5.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone5.Size = New System.Drawing.Size(109, 22)
        Me.dtDone5.TabIndex = 367
        Me.dtDone5.Tag = "5"
        '
        'dtTarget5
        '
        Me.dtTarget5.EditValue = Nothing
        Me.dtTarget5.Enabled = False
        Me.dtTarget5.Location = New System.Drawing.Point(218, 178)
        Me.dtTarget5.Name = "dtTarget5"
        Me.dtTarget5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget5.Properties.Appearance.Options.UseFont = True
        Me.dtTarget5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget5.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget5.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget5.TabIndex = 366
        Me.dtTarget5.Tag = "5"
        '
        'dtDone4
        '
        Me.dtDone4.EditValue = Nothing
        Me.dtDone4.Enabled = False
        Me.dtDone4.Location = New System.Drawing.Point(333, 151)
        Me.dtDone4.Name = "dtDone4"
        Me.dtDone4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone4.Properties.Appearance.Options.UseFont = True
        Me.dtDone4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone4.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone4.Size = New System.Drawing.Size(109, 22)
        Me.dtDone4.TabIndex = 367
        Me.dtDone4.Tag = "4"
        '
        'dtTarget4
        '
        Me.dtTarget4.EditValue = Nothing
        Me.dtTarget4.Enabled = False
        Me.dtTarget4.Location = New System.Drawing.Point(218, 151)
        Me.dtTarget4.Name = "dtTarget4"
        Me.dtTarget4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget4.Properties.Appearance.Options.UseFont = True
        Me.dtTarget4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget4.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget4.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget4.TabIndex = 366
        Me.dtTarget4.Tag = "4"
        '
        'dtDone3
        '
        Me.dtDone3.EditValue = Nothing
        Me.dtDone3.Enabled = False
        Me.dtDone3.Location = New System.Drawing.Point(333, 125)
        Me.dtDone3.Name = "dtDone3"
        Me.dtDone3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone3.Properties.Appearance.Options.UseFont = True
        Me.dtDone3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone3.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone3.Size = New System.Drawing.Size(109, 22)
        Me.dtDone3.TabIndex = 367
        Me.dtDone3.Tag = "3"
        '
        'dtTarget3
        '
        Me.dtTarget3.EditValue = Nothing
        Me.dtTarget3.Enabled = False
        Me.dtTarget3.Location = New System.Drawing.Point(218, 125)
        Me.dtTarget3.Name = "dtTarget3"
        Me.dtTarget3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget3.Properties.Appearance.Options.UseFont = True
        Me.dtTarget3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget3.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget3.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget3.TabIndex = 366
        Me.dtTarget3.Tag = "3"
        '
        'dtDone2
        '
        Me.dtDone2.EditValue = Nothing
        Me.dtDone2.Enabled = False
        Me.dtDone2.Location = New System.Drawing.Point(333, 98)
        Me.dtDone2.Name = "dtDone2"
        Me.dtDone2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone2.Properties.Appearance.Options.UseFont = True
        Me.dtDone2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone2.Size = New System.Drawing.Size(109, 22)
        Me.dtDone2.TabIndex = 367
        Me.dtDone2.Tag = "2"
        '
        'dtTarget2
        '
        Me.dtTarget2.EditValue = Nothing
        Me.dtTarget2.Enabled = False
        Me.dtTarget2.Location = New System.Drawing.Point(218, 98)
        Me.dtTarget2.Name = "dtTarget2"
        Me.dtTarget2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget2.Properties.Appearance.Options.UseFont = True
        Me.dtTarget2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget2.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget2.TabIndex = 366
        Me.dtTarget2.Tag = "2"
        '
        'dtDone1
        '
        Me.dtDone1.EditValue = Nothing
        Me.dtDone1.Enabled = False
        Me.dtDone1.Location = New System.Drawing.Point(333, 71)
        Me.dtDone1.Name = "dtDone1"
        Me.dtDone1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone1.Properties.Appearance.Options.UseFont = True
        Me.dtDone1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone1.Size = New System.Drawing.Size(109, 22)
        Me.dtDone1.TabIndex = 367
        Me.dtDone1.Tag = "1"
        '
        'dtTarget1
        '
        Me.dtTarget1.EditValue = Nothing
        Me.dtTarget1.Enabled = False
        Me.dtTarget1.Location = New System.Drawing.Point(218, 71)
        Me.dtTarget1.Name = "dtTarget1"
        Me.dtTarget1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget1.Properties.Appearance.Options.UseFont = True
        Me.dtTarget1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget1.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget1.TabIndex = 366
        Me.dtTarget1.Tag = "1"
        '
        'dtDone0
        '
        Me.dtDone0.EditValue = Nothing
        Me.dtDone0.Enabled = False
        Me.dtDone0.Location = New System.Drawing.Point(333, 45)
        Me.dtDone0.Name = "dtDone0"
        Me.dtDone0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDone0.Properties.Appearance.Options.UseFont = True
        Me.dtDone0.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDone0.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDone0.Size = New System.Drawing.Size(109, 22)
        Me.dtDone0.TabIndex = 367
        Me.dtDone0.Tag = "0"
        '
        'dtTarget0
        '
        Me.dtTarget0.EditValue = Nothing
        Me.dtTarget0.Enabled = False
        Me.dtTarget0.Location = New System.Drawing.Point(218, 45)
        Me.dtTarget0.Name = "dtTarget0"
        Me.dtTarget0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTarget0.Properties.Appearance.Options.UseFont = True
        Me.dtTarget0.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTarget0.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTarget0.Size = New System.Drawing.Size(109, 22)
        Me.dtTarget0.TabIndex = 366
        Me.dtTarget0.Tag = "0"
        '
        'txtBy8
        '
        Me.txtBy8.CharacterOnly = False
        Me.txtBy8.Enabled = False
        Me.txtBy8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy8.EnterKey = False
        Me.txtBy8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy8.Location = New System.Drawing.Point(449, 259)
        Me.txtBy8.Mandatory = False
        Me.txtBy8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy8.Name = "txtBy8"
        Me.txtBy8.NumericOnly = False
        Me.txtBy8.ReplaceApostrophe = False
        Me.txtBy8.ReplaceChar = True
        Me.txtBy8.ReplacePeriod = False
        Me.txtBy8.SelectAllText = False
        Me.txtBy8.Size = New System.Drawing.Size(149, 23)
        Me.txtBy8.TabIndex = 21
        Me.txtBy8.Tag = "8"
        '
        'txtBy11
        '
        Me.txtBy11.CharacterOnly = False
        Me.txtBy11.Enabled = False
        Me.txtBy11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy11.EnterKey = False
        Me.txtBy11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy11.Location = New System.Drawing.Point(449, 337)
        Me.txtBy11.Mandatory = False
        Me.txtBy11.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy11.Name = "txtBy11"
        Me.txtBy11.NumericOnly = False
        Me.txtBy11.ReplaceApostrophe = False
        Me.txtBy11.ReplaceChar = True
        Me.txtBy11.ReplacePeriod = False
        Me.txtBy11.SelectAllText = False
        Me.txtBy11.Size = New System.Drawing.Size(149, 23)
        Me.txtBy11.TabIndex = 20
        Me.txtBy11.Tag = "11"
        '
        'txtBy7
        '
        Me.txtBy7.CharacterOnly = False
        Me.txtBy7.Enabled = False
        Me.txtBy7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy7.EnterKey = False
        Me.txtBy7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy7.Location = New System.Drawing.Point(449, 234)
        Me.txtBy7.Mandatory = False
        Me.txtBy7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy7.Name = "txtBy7"
        Me.txtBy7.NumericOnly = False
        Me.txtBy7.ReplaceApostrophe = False
        Me.txtBy7.ReplaceChar = True
        Me.txtBy7.ReplacePeriod = False
        Me.txtBy7.SelectAllText = False
        Me.txtBy7.Size = New System.Drawing.Size(149, 23)
        Me.txtBy7.TabIndex = 19
        Me.txtBy7.Tag = "7"
        '
        'txtBy6
        '
        Me.txtBy6.CharacterOnly = False
        Me.txtBy6.Enabled = False
        Me.txtBy6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy6.EnterKey = False
        Me.txtBy6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy6.Location = New System.Drawing.Point(449, 206)
        Me.txtBy6.Mandatory = False
        Me.txtBy6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy6.Name = "txtBy6"
        Me.txtBy6.NumericOnly = False
        Me.txtBy6.ReplaceApostrophe = False
        Me.txtBy6.ReplaceChar = True
        Me.txtBy6.ReplacePeriod = False
        Me.txtBy6.SelectAllText = False
        Me.txtBy6.Size = New System.Drawing.Size(149, 23)
        Me.txtBy6.TabIndex = 18
        Me.txtBy6.Tag = "6"
        '
        'txtBy9
        '
        Me.txtBy9.CharacterOnly = False
        Me.txtBy9.Enabled = False
        Me.txtBy9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy9.EnterKey = False
        Me.txtBy9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy9.Location = New System.Drawing.Point(449, 285)
        Me.txtBy9.Mandatory = False
        Me.txtBy9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy9.Name = "txtBy9"
        Me.txtBy9.NumericOnly = False
        Me.txtBy9.ReplaceApostrophe = False
        Me.txtBy9.ReplaceChar = True
        Me.txtBy9.ReplacePeriod = False
        Me.txtBy9.SelectAllText = False
        Me.txtBy9.Size = New System.Drawing.Size(149, 23)
        Me.txtBy9.TabIndex = 17
        Me.txtBy9.Tag = "9"
        '
        'txtBy10
        '
        Me.txtBy10.CharacterOnly = False
        Me.txtBy10.Enabled = False
        Me.txtBy10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy10.EnterKey = False
        Me.txtBy10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy10.Location = New System.Drawing.Point(449, 312)
        Me.txtBy10.Mandatory = False
        Me.txtBy10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy10.Name = "txtBy10"
        Me.txtBy10.NumericOnly = False
        Me.txtBy10.ReplaceApostrophe = False
        Me.txtBy10.ReplaceChar = True
        Me.txtBy10.ReplacePeriod = False
        Me.txtBy10.SelectAllText = False
        Me.txtBy10.Size = New System.Drawing.Size(149, 23)
        Me.txtBy10.TabIndex = 16
        Me.txtBy10.Tag = "0"
        '
        'txtBy5
        '
        Me.txtBy5.CharacterOnly = False
        Me.txtBy5.Enabled = False
        Me.txtBy5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy5.EnterKey = False
        Me.txtBy5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy5.Location = New System.Drawing.Point(449, 179)
        Me.txtBy5.Mandatory = False
        Me.txtBy5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy5.Name = "txtBy5"
        Me.txtBy5.NumericOnly = False
        Me.txtBy5.ReplaceApostrophe = False
        Me.txtBy5.ReplaceChar = True
        Me.txtBy5.ReplacePeriod = False
        Me.txtBy5.SelectAllText = False
        Me.txtBy5.Size = New System.Drawing.Size(149, 23)
        Me.txtBy5.TabIndex = 11
        Me.txtBy5.Tag = "5"
        '
        'txtBy4
        '
        Me.txtBy4.CharacterOnly = False
        Me.txtBy4.Enabled = False
        Me.txtBy4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy4.EnterKey = False
        Me.txtBy4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy4.Location = New System.Drawing.Point(449, 152)
        Me.txtBy4.Mandatory = False
        Me.txtBy4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy4.Name = "txtBy4"
        Me.txtBy4.NumericOnly = False
        Me.txtBy4.ReplaceApostrophe = False
        Me.txtBy4.ReplaceChar = True
        Me.txtBy4.ReplacePeriod = False
        Me.txtBy4.SelectAllText = False
        Me.txtBy4.Size = New System.Drawing.Size(149, 23)
        Me.txtBy4.TabIndex = 10
        Me.txtBy4.Tag = "4"
        '
        'txtBy3
        '
        Me.txtBy3.CharacterOnly = False
        Me.txtBy3.Enabled = False
        Me.txtBy3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy3.EnterKey = False
        Me.txtBy3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy3.Location = New System.Drawing.Point(449, 125)
        Me.txtBy3.Mandatory = False
        Me.txtBy3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy3.Name = "txtBy3"
        Me.txtBy3.NumericOnly = False
        Me.txtBy3.ReplaceApostrophe = False
        Me.txtBy3.ReplaceChar = True
        Me.txtBy3.ReplacePeriod = False
        Me.txtBy3.SelectAllText = False
        Me.txtBy3.Size = New System.Drawing.Size(149, 23)
        Me.txtBy3.TabIndex = 9
        Me.txtBy3.Tag = "3"
        '
        'txtBy1
        '
        Me.txtBy1.CharacterOnly = False
        Me.txtBy1.Enabled = False
        Me.txtBy1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy1.EnterKey = False
        Me.txtBy1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy1.Location = New System.Drawing.Point(449, 72)
        Me.txtBy1.Mandatory = False
        Me.txtBy1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy1.Name = "txtBy1"
        Me.txtBy1.NumericOnly = False
        Me.txtBy1.ReplaceApostrophe = False
        Me.txtBy1.ReplaceChar = True
        Me.txtBy1.ReplacePeriod = False
        Me.txtBy1.SelectAllText = False
        Me.txtBy1.Size = New System.Drawing.Size(149, 23)
        Me.txtBy1.TabIndex = 8
        Me.txtBy1.Tag = "1"
        '
        'txtBy2
        '
        Me.txtBy2.CharacterOnly = False
        Me.txtBy2.Enabled = False
        Me.txtBy2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy2.EnterKey = False
        Me.txtBy2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy2.Location = New System.Drawing.Point(449, 99)
        Me.txtBy2.Mandatory = False
        Me.txtBy2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy2.Name = "txtBy2"
        Me.txtBy2.NumericOnly = False
        Me.txtBy2.ReplaceApostrophe = False
        Me.txtBy2.ReplaceChar = True
        Me.txtBy2.ReplacePeriod = False
        Me.txtBy2.SelectAllText = False
        Me.txtBy2.Size = New System.Drawing.Size(149, 23)
        Me.txtBy2.TabIndex = 6
        Me.txtBy2.Tag = "2"
        '
        'txtBy0
        '
        Me.txtBy0.CharacterOnly = False
        Me.txtBy0.Enabled = False
        Me.txtBy0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBy0.EnterKey = False
        Me.txtBy0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy0.Location = New System.Drawing.Point(449, 45)
        Me.txtBy0.Mandatory = False
        Me.txtBy0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBy0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBy0.Name = "txtBy0"
        Me.txtBy0.NumericOnly = False
        Me.txtBy0.ReplaceApostrophe = False
        Me.txtBy0.ReplaceChar = True
        Me.txtBy0.ReplacePeriod = False
        Me.txtBy0.SelectAllText = False
        Me.txtBy0.Size = New System.Drawing.Size(149, 23)
        Me.txtBy0.TabIndex = 2
        Me.txtBy0.Tag = "0"
        '
        'tabPatterns
        '
        Me.tabPatterns.Controls.Add(Me.XtraScrollableControl10)

    End Sub

End Class
