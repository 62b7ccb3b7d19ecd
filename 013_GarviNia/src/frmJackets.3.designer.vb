Partial Class frmJackets
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJackets))
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(13, 90)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl47.TabIndex = 26
        Me.LabelControl47.Text = "Lower Back:"
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(13, 64)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl48.TabIndex = 25
        Me.LabelControl48.Text = "Upper Back:"
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(12, 39)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl86.TabIndex = 24
        Me.LabelControl86.Text = "Lower Front:"
        Me.LabelControl102.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl102.Appearance.Options.UseFont = True
        Me.LabelControl102.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl102.TabIndex = 23
        Me.LabelControl102.Text = "Upper Front:"
        Me.cmbFUDartLength.Location = New System.Drawing.Point(117, 10)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFUDartLength.Properties.DropDownRows = 15
        Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbFUDartLength.Size = New System.Drawing.Size(63, 22)
        Me.cmbFUDartLength.TabIndex = 22
        Me.GroupControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl17.Appearance.Options.UseBackColor = True
        Me.GroupControl17.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl17.AppearanceCaption.Options.UseFont = True
        Me.GroupControl17.Controls.Add(Me.XtraScrollableControl16)
        Me.GroupControl17.Location = New System.Drawing.Point(397, 193)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(168, 170)
        Me.GroupControl17.TabIndex = 74
        Me.GroupControl17.Text = "Back Torso Darts"
        Me.XtraScrollableControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl16.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts2)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts4)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts3)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts1)
        Me.XtraScrollableControl16.Controls.Add(Me.optBTorsoDarts0)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(164, 145)
        Me.XtraScrollableControl16.TabIndex = 0
        Me.optBTorsoDarts2.Location = New System.Drawing.Point(17, 55)
        Me.optBTorsoDarts2.Name = "optBTorsoDarts2"
        Me.optBTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optBTorsoDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts2.TabIndex = 2
        Me.optBTorsoDarts2.TabStop = False
        Me.optBTorsoDarts2.Tag = "2"
        Me.optBTorsoDarts4.Location = New System.Drawing.Point(17, 107)
        Me.optBTorsoDarts4.Name = "optBTorsoDarts4"
        Me.optBTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optBTorsoDarts4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts4.TabIndex = 1
        Me.optBTorsoDarts4.TabStop = False
        Me.optBTorsoDarts4.Tag = "4"
        Me.optBTorsoDarts3.Location = New System.Drawing.Point(17, 82)
        Me.optBTorsoDarts3.Name = "optBTorsoDarts3"
        Me.optBTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optBTorsoDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts3.TabIndex = 1
        Me.optBTorsoDarts3.TabStop = False
        Me.optBTorsoDarts3.Tag = "3"
        Me.optBTorsoDarts1.EditValue = True
        Me.optBTorsoDarts1.Location = New System.Drawing.Point(17, 30)
        Me.optBTorsoDarts1.Name = "optBTorsoDarts1"
        Me.optBTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optBTorsoDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts1.TabIndex = 1
        Me.optBTorsoDarts1.Tag = "1"
        Me.optBTorsoDarts0.Location = New System.Drawing.Point(17, 5)
        Me.optBTorsoDarts0.Name = "optBTorsoDarts0"
        Me.optBTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optBTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optBTorsoDarts0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optBTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optBTorsoDarts0.TabIndex = 0
        Me.optBTorsoDarts0.TabStop = False
        Me.optBTorsoDarts0.Tag = "0"
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl15)
        Me.GroupControl16.Location = New System.Drawing.Point(397, 13)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(168, 170)
        Me.GroupControl16.TabIndex = 73
        Me.GroupControl16.Text = "Front Torso Darts"
        Me.XtraScrollableControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl15.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl15.Controls.Add(Me.optFTorsoDarts2)
        Me.XtraScrollableControl15.Controls.Add(Me.optFTorsoDarts4)
        Me.XtraScrollableControl15.Controls.Add(Me.optFTorsoDarts3)
        Me.XtraScrollableControl15.Controls.Add(Me.optFTorsoDarts1)
        Me.XtraScrollableControl15.Controls.Add(Me.optFTorsoDarts0)
        Me.XtraScrollableControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl15.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl15.Name = "XtraScrollableControl15"
        Me.XtraScrollableControl15.Size = New System.Drawing.Size(164, 145)
        Me.XtraScrollableControl15.TabIndex = 0
        Me.optFTorsoDarts2.Location = New System.Drawing.Point(17, 55)
        Me.optFTorsoDarts2.Name = "optFTorsoDarts2"
        Me.optFTorsoDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts2.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts2.Properties.Caption = "2 Darts"
        Me.optFTorsoDarts2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFTorsoDarts2.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts2.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts2.TabIndex = 2
        Me.optFTorsoDarts2.TabStop = False
        Me.optFTorsoDarts2.Tag = "2"
        Me.optFTorsoDarts4.Location = New System.Drawing.Point(17, 105)
        Me.optFTorsoDarts4.Name = "optFTorsoDarts4"
        Me.optFTorsoDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts4.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts4.Properties.Caption = "4 Darts"
        Me.optFTorsoDarts4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFTorsoDarts4.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts4.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts4.TabIndex = 1
        Me.optFTorsoDarts4.TabStop = False
        Me.optFTorsoDarts4.Tag = "4"
        Me.optFTorsoDarts3.Location = New System.Drawing.Point(17, 80)
        Me.optFTorsoDarts3.Name = "optFTorsoDarts3"
        Me.optFTorsoDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts3.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts3.Properties.Caption = "3 Darts"
        Me.optFTorsoDarts3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFTorsoDarts3.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts3.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts3.TabIndex = 1
        Me.optFTorsoDarts3.TabStop = False
        Me.optFTorsoDarts3.Tag = "3"
        Me.optFTorsoDarts1.EditValue = True
        Me.optFTorsoDarts1.Location = New System.Drawing.Point(17, 30)
        Me.optFTorsoDarts1.Name = "optFTorsoDarts1"
        Me.optFTorsoDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts1.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts1.Properties.Caption = "1 Dart"
        Me.optFTorsoDarts1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFTorsoDarts1.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts1.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts1.TabIndex = 1
        Me.optFTorsoDarts1.Tag = "1"
        Me.optFTorsoDarts0.Location = New System.Drawing.Point(17, 5)
        Me.optFTorsoDarts0.Name = "optFTorsoDarts0"
        Me.optFTorsoDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFTorsoDarts0.Properties.Appearance.Options.UseFont = True
        Me.optFTorsoDarts0.Properties.Caption = "0 Darts"
        Me.optFTorsoDarts0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optFTorsoDarts0.Properties.RadioGroupIndex = 1
        Me.optFTorsoDarts0.Size = New System.Drawing.Size(78, 20)
        Me.optFTorsoDarts0.TabIndex = 0
        Me.optFTorsoDarts0.TabStop = False
        Me.optFTorsoDarts0.Tag = "0"
        Me.tabSleeve.AutoScroll = True
        Me.tabSleeve.Controls.Add(Me.GroupControl15)
        Me.tabSleeve.Controls.Add(Me.GroupControl13)
        Me.tabSleeve.Controls.Add(Me.grpSlvCap)
        Me.tabSleeve.Controls.Add(Me.grpSlvSettings)
        Me.tabSleeve.Controls.Add(Me.grpSlvPlacket)
        Me.tabSleeve.Controls.Add(Me.grpSlvGodet)
        Me.tabSleeve.Controls.Add(Me.grpSlvLength)
        Me.tabSleeve.Controls.Add(Me.grpSlvHemShape)
        Me.tabSleeve.Controls.Add(Me.grpSlvUnderarm)
        Me.tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(887, 706)
        Me.tabSleeve.Text = "Sleeve"
        Me.GroupControl15.Appearance.Options.UseFont = True
        Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl15.AppearanceCaption.Options.UseFont = True
        Me.GroupControl15.Controls.Add(Me.lstSleeveCuffs)
        Me.GroupControl15.Location = New System.Drawing.Point(467, 9)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(145, 513)
        Me.GroupControl15.TabIndex = 366
        Me.GroupControl15.Text = "Sleeve Cuffs"
        Me.lstSleeveCuffs.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveCuffs.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveCuffs.Appearance.Options.UseBackColor = True
        Me.lstSleeveCuffs.Appearance.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceDisabled.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveCuffs.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSleeveCuffs.AppearanceHighlight.Options.UseFont = True
        Me.lstSleeveCuffs.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveCuffs.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveCuffs.AppearanceSelected.Options.UseBackColor = True
        Me.lstSleeveCuffs.AppearanceSelected.Options.UseFont = True
        Me.lstSleeveCuffs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveCuffs.ImageList = Me.imgStyles
        Me.lstSleeveCuffs.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveCuffs.Name = "lstSleeveCuffs"
        Me.lstSleeveCuffs.Size = New System.Drawing.Size(141, 488)
        Me.lstSleeveCuffs.TabIndex = 361
        Me.GroupControl13.Appearance.Options.UseFont = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.lstSleeveStyles)
        Me.GroupControl13.Location = New System.Drawing.Point(25, 7)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(171, 680)
        Me.GroupControl13.TabIndex = 365
        Me.GroupControl13.Text = "Sleeve Style"
        Me.lstSleeveStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstSleeveStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSleeveStyles.Appearance.Options.UseBackColor = True
        Me.lstSleeveStyles.Appearance.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceDisabled.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstSleeveStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstSleeveStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstSleeveStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstSleeveStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstSleeveStyles.AppearanceSelected.Options.UseFont = True
        Me.lstSleeveStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSleeveStyles.ImageList = Me.imgStyles
        Me.lstSleeveStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstSleeveStyles.Name = "lstSleeveStyles"
        Me.lstSleeveStyles.Size = New System.Drawing.Size(167, 655)
        Me.lstSleeveStyles.TabIndex = 361
        Me.grpSlvCap.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvCap.Appearance.Options.UseBackColor = True
        Me.grpSlvCap.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvCap.AppearanceCaption.Options.UseFont = True
        Me.grpSlvCap.Controls.Add(Me.XtraScrollableControl25)
        Me.grpSlvCap.Location = New System.Drawing.Point(626, 330)
        Me.grpSlvCap.Name = "grpSlvCap"
        Me.grpSlvCap.Size = New System.Drawing.Size(212, 196)
        Me.grpSlvCap.TabIndex = 44
        Me.grpSlvCap.Text = "Cap Settings"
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
        Me.XtraScrollableControl25.Size = New System.Drawing.Size(208, 171)
        Me.XtraScrollableControl25.TabIndex = 0
        Me.cmdCapReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapReset.Appearance.Options.UseFont = True
        Me.cmdCapReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapReset.ImageOptions.Image = CType(resources.GetObject("cmdCapReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapReset.Location = New System.Drawing.Point(159, 5)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(32, 32)
        Me.cmdCapReset.TabIndex = 41
        Me.cmdCapUp.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapUp.Appearance.Options.UseFont = True
        Me.cmdCapUp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapUp.ImageOptions.Image = CType(resources.GetObject("cmdCapUp.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapUp.Location = New System.Drawing.Point(124, 48)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapUp.TabIndex = 40
        Me.cmdCapDown.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapDown.Appearance.Options.UseFont = True
        Me.cmdCapDown.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdCapDown.ImageOptions.Image = CType(resources.GetObject("cmdCapDown.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdCapDown.Location = New System.Drawing.Point(92, 48)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(29, 25)
        Me.cmdCapDown.TabIndex = 39
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(42, 85)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(122, 2)
        Me.LabelControl14.TabIndex = 38
        Me.lblCapEase.BackColor = System.Drawing.Color.FloralWhite
        Me.lblCapEase.CharacterOnly = False
        Me.lblCapEase.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblCapEase.EnterKey = False
        Me.lblCapEase.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapEase.Location = New System.Drawing.Point(92, 13)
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
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(17, 17)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        Me.cmbSleeveGathers.Enabled = False
        Me.cmbSleeveGathers.Location = New System.Drawing.Point(123, 129)
        Me.cmbSleeveGathers.Name = "cmbSleeveGathers"
        Me.cmbSleeveGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveGathers.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveGathers.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveGathers.Properties.DropDownRows = 15
        Me.cmbSleeveGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveGathers.Size = New System.Drawing.Size(63, 22)
        Me.cmbSleeveGathers.TabIndex = 35
        Me.cmbSleeveCapHeight.Enabled = False
        Me.cmbSleeveCapHeight.Location = New System.Drawing.Point(123, 98)
        Me.cmbSleeveCapHeight.Name = "cmbSleeveCapHeight"
        Me.cmbSleeveCapHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCapHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCapHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCapHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCapHeight.Properties.DropDownRows = 15
        Me.cmbSleeveCapHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCapHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveCapHeight.Size = New System.Drawing.Size(63, 22)
        Me.cmbSleeveCapHeight.TabIndex = 34
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(15, 132)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl11.TabIndex = 29
        Me.LabelControl11.Text = "Gather Ratio:"
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(18, 102)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(626, 9)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(212, 311)
        Me.grpSlvSettings.TabIndex = 42
        Me.grpSlvSettings.Text = "Settings"
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleevePleatWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffLength)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl35)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(208, 286)
        Me.XtraScrollableControl24.TabIndex = 0
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(120, 169)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleevePleatWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleevePleatWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.DropDownRows = 15
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleevePleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleevePleatWidth.TabIndex = 35
        Me.cmbSleeveFlare.Enabled = False
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(120, 142)
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveFlare.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveFlare.Properties.DropDownRows = 15
        Me.cmbSleeveFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveFlare.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveFlare.TabIndex = 34
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(120, 115)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.DropDownRows = 15
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveElbowCir.TabIndex = 33
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(120, 87)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveElbowDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.DropDownRows = 15
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        Me.cmbSleeveHemWidth.Enabled = False
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(120, 59)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHemWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHemWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemWidth.Properties.DropDownRows = 15
        Me.cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveHemWidth.TabIndex = 31
        Me.cmbSleeveHem.Enabled = False
        Me.cmbSleeveHem.Location = New System.Drawing.Point(120, 32)
        Me.cmbSleeveHem.Name = "cmbSleeveHem"
        Me.cmbSleeveHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHem.Properties.DropDownRows = 15
        Me.cmbSleeveHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveHem.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveHem.TabIndex = 30
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(16, 229)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl3.TabIndex = 21
        Me.LabelControl3.Text = "Cuff Length:"
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(14, 256)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl34.TabIndex = 20
        Me.LabelControl34.Text = "Cuff Width:"
        Me.cmbSleeveCuffWidth.Enabled = False
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(118, 249)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.DropDownRows = 15
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(68, 22)
        Me.cmbSleeveCuffWidth.TabIndex = 19
    End Sub
End Class
