Option Strict Off
Option Explicit On

Partial Public Class frmBlouses
    Inherits DevExpress.XtraEditors.XtraForm
#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
        CType(Me.LabelControl71.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl71.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseBackColor = True
        CType(Me.LabelControl71.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl71.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl71.Location = New System.Drawing.Point(27, 269)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl71.TabIndex = 110
        CType(Me.LabelControl104.Appearance, DevExpress.Utils.AppearanceObject).BackColor = System.Drawing.Color.Gainsboro
        CType(Me.LabelControl104.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl104.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseBackColor = True
        CType(Me.LabelControl104.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl104.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl104.Location = New System.Drawing.Point(27, 169)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl104.TabIndex = 110
        CType(Me.LabelControl27.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl27.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(17, 394)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl27.TabIndex = 143
        Me.LabelControl27.Text = "Zipper Type:"
        CType(Me.LabelControl82.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl82.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl82.Location = New System.Drawing.Point(17, 110)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl82.TabIndex = 25
        Me.LabelControl82.Text = "Armhole Depth:"
        Me.cmbButton.Location = New System.Drawing.Point(148, 362)
        Me.cmbButton.Name = "cmbButton"
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbButton.Properties.DropDownRows = 15
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbButton.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbButton.Size = New System.Drawing.Size(70, 22)
        Me.cmbButton.TabIndex = 31
        CType(Me.LabelControl79.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl79.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(17, 136)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 28
        Me.LabelControl79.Text = "Hip Depth:"
        Me.cmbShoulderLength.Location = New System.Drawing.Point(147, 211)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.DropDownRows = 15
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(70, 22)
        Me.cmbShoulderLength.TabIndex = 33
        CType(Me.LabelControl81.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl81.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(17, 188)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl81.TabIndex = 26
        Me.LabelControl81.Text = "Shoulder Height:"
        Me.cmbFlare.Enabled = False
        Me.cmbFlare.Location = New System.Drawing.Point(147, 34)
        Me.cmbFlare.Name = "cmbFlare"
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlare.Properties.DropDownRows = 15
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbFlare.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlare.Size = New System.Drawing.Size(70, 22)
        Me.cmbFlare.TabIndex = 30
        CType(Me.LabelControl64.Appearance, DevExpress.Utils.AppearanceObject).BackColor = System.Drawing.Color.Gainsboro
        CType(Me.LabelControl64.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl64.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseBackColor = True
        CType(Me.LabelControl64.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl64.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl64.Location = New System.Drawing.Point(28, 93)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl64.TabIndex = 109
        CType(Me.LabelControl72.Appearance, DevExpress.Utils.AppearanceObject).BackColor = System.Drawing.Color.Gainsboro
        CType(Me.LabelControl72.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl72.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseBackColor = True
        CType(Me.LabelControl72.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl72.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl72.Location = New System.Drawing.Point(27, 348)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(160, 2)
        Me.LabelControl72.TabIndex = 111
        CType(Me.LabelControl86.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl86.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(18, 240)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl86.TabIndex = 140
        Me.LabelControl86.Text = "Shoulder Point:"
        CType(Me.LabelControl83.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl83.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl83.Location = New System.Drawing.Point(17, 37)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl83.TabIndex = 24
        Me.LabelControl83.Text = "Blouse Flare:"
        Me.cmbArmhole.Location = New System.Drawing.Point(147, 107)
        Me.cmbArmhole.Name = "cmbArmhole"
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.DropDownRows = 15
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbArmhole.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(70, 22)
        Me.cmbArmhole.TabIndex = 31
        CType(Me.LabelControl80.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl80.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(17, 214)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        Me.cmbHipDepth.Location = New System.Drawing.Point(147, 133)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.DropDownRows = 15
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbHipDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(70, 22)
        Me.cmbHipDepth.TabIndex = 34
        Me.cmbCfExtension.Location = New System.Drawing.Point(147, 280)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfExtension.Properties.DropDownRows = 15
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbCfExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfExtension.Size = New System.Drawing.Size(70, 22)
        Me.cmbCfExtension.TabIndex = 35
        CType(Me.LabelControl61.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl61.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl61.Location = New System.Drawing.Point(18, 365)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl61.TabIndex = 25
        Me.LabelControl61.Text = "Button Size:"
        Me.cmbCbExtension.Location = New System.Drawing.Point(147, 306)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbExtension.Properties.DropDownRows = 15
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbCbExtension.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbExtension.Size = New System.Drawing.Size(70, 22)
        Me.cmbCbExtension.TabIndex = 30
        Me.cmbFlareDepth.Enabled = False
        Me.cmbFlareDepth.Location = New System.Drawing.Point(147, 60)
        Me.cmbFlareDepth.Name = "cmbFlareDepth"
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlareDepth.Properties.DropDownRows = 15
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbFlareDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlareDepth.Size = New System.Drawing.Size(70, 22)
        Me.cmbFlareDepth.TabIndex = 37
        CType(Me.LabelControl63.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl63.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl63.Location = New System.Drawing.Point(16, 63)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl63.TabIndex = 36
        Me.LabelControl63.Text = "Flare Depth:"
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(148, 237)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupBase).AppearanceDropDown.Options.UseFont = True
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.DropDownRows = 15
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(70, 22)
        Me.cmbShoulderPoint.TabIndex = 139
        Me.tabExtras.Controls.Add(Me.optHemShape2)
        Me.tabExtras.Controls.Add(Me.cmbKickPleat)
        Me.tabExtras.Controls.Add(Me.optPeplum10)
        Me.tabExtras.Controls.Add(Me.optHemShape8)
        Me.tabExtras.Controls.Add(Me.optFDarts17)
        Me.tabExtras.Controls.Add(Me.cmbRaiseWaist)
        Me.tabExtras.Controls.Add(Me.cmbSideDartPos)
        Me.tabExtras.Controls.Add(Me.LabelControl112)
        Me.tabExtras.Controls.Add(Me.LabelControl97)
        Me.tabExtras.Controls.Add(Me.optHemSweep3)
        Me.tabExtras.Controls.Add(Me.LabelControl107)
        Me.tabExtras.Controls.Add(Me.grpLength)
        Me.tabExtras.Controls.Add(Me.cmbTummyAdj)
        Me.tabExtras.Controls.Add(Me.picBack)
        Me.tabExtras.Controls.Add(Me.optClosure15)
        Me.tabExtras.Controls.Add(Me.optFDarts18)
        Me.tabExtras.Controls.Add(Me.optFDarts15)
        Me.tabExtras.Controls.Add(Me.GroupControl15)
        Me.tabExtras.Controls.Add(Me.optClosure6)
        Me.tabExtras.Controls.Add(Me.picFront)
        Me.tabExtras.Controls.Add(Me.optClosure4)
        Me.tabExtras.Controls.Add(Me.chkSleeveCasing)
        Me.tabExtras.Controls.Add(Me.picStylePicFront)
        Me.tabExtras.Controls.Add(Me.picStylePicBack)
        Me.tabExtras.Controls.Add(Me.optFDarts14)
        Me.tabExtras.Controls.Add(Me.optWaistFit3)
        Me.tabExtras.Controls.Add(Me.GroupControl3)
        Me.tabExtras.Controls.Add(Me.cmbFDartPosition)
        Me.tabExtras.Controls.Add(Me.cmbBDartPosition)
        Me.tabExtras.Controls.Add(Me.LabelControl106)
        Me.tabExtras.Controls.Add(Me.LabelControl105)
        Me.tabExtras.Name = "tabExtras"
        Me.tabExtras.PageVisible = False
        Me.tabExtras.Size = New System.Drawing.Size(880, 705)
        Me.tabExtras.Text = "Extras"
        Me.optHemShape2.Location = New System.Drawing.Point(207, 340)
        Me.optHemShape2.Name = "optHemShape2"
        CType(Me.optHemShape2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optHemShape2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optHemShape2.Properties.Caption = "Shirt Tail"
        Me.optHemShape2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape2.Properties.RadioGroupIndex = 1
        Me.optHemShape2.Size = New System.Drawing.Size(82, 20)
        Me.optHemShape2.TabIndex = 141
        Me.optHemShape2.TabStop = False
        Me.optHemShape2.Tag = "2"
        Me.optHemShape2.Visible = False
        Me.cmbKickPleat.Enabled = False
        Me.cmbKickPleat.Location = New System.Drawing.Point(579, 271)
        Me.cmbKickPleat.Name = "cmbKickPleat"
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbKickPleat.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKickPleat.Size = New System.Drawing.Size(63, 22)
        Me.cmbKickPleat.TabIndex = 130
        Me.cmbKickPleat.Visible = False
        Me.optPeplum10.Enabled = False
        Me.optPeplum10.Location = New System.Drawing.Point(579, 233)
        Me.optPeplum10.Name = "optPeplum10"
        CType(Me.optPeplum10.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optPeplum10.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optPeplum10.Properties.Caption = "Scarf Hem"
        Me.optPeplum10.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optPeplum10.Properties.RadioGroupIndex = 1
        Me.optPeplum10.Size = New System.Drawing.Size(110, 20)
        Me.optPeplum10.TabIndex = 131
        Me.optPeplum10.TabStop = False
        Me.optPeplum10.Tag = "10"
        Me.optPeplum10.Visible = False
        Me.optHemShape8.Location = New System.Drawing.Point(579, 201)
        Me.optHemShape8.Name = "optHemShape8"
        CType(Me.optHemShape8.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optHemShape8.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optHemShape8.Properties.Caption = "Fish Tail"
        Me.optHemShape8.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemShape8.Properties.RadioGroupIndex = 1
        Me.optHemShape8.Size = New System.Drawing.Size(86, 20)
        Me.optHemShape8.TabIndex = 129
        Me.optHemShape8.TabStop = False
        Me.optHemShape8.Tag = "8"
        Me.optHemShape8.Visible = False
        Me.optFDarts17.Location = New System.Drawing.Point(360, 531)
        Me.optFDarts17.Name = "optFDarts17"
        CType(Me.optFDarts17.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFDarts17.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFDarts17.Properties.Caption = "X Dart"
        Me.optFDarts17.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts17.Properties.RadioGroupIndex = 1
        Me.optFDarts17.Size = New System.Drawing.Size(105, 20)
        Me.optFDarts17.TabIndex = 16
        Me.optFDarts17.TabStop = False
        Me.optFDarts17.Tag = "17"
        Me.optFDarts17.Visible = False
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(639, 483)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbRaiseWaist.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(63, 22)
        Me.cmbRaiseWaist.TabIndex = 41
        Me.cmbRaiseWaist.Visible = False
        Me.cmbSideDartPos.Location = New System.Drawing.Point(360, 505)
        Me.cmbSideDartPos.Name = "cmbSideDartPos"
        CType(Me.cmbSideDartPos.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbSideDartPos.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbSideDartPos.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.cmbSideDartPos.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSideDartPos.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideDartPos.Size = New System.Drawing.Size(63, 22)
        Me.cmbSideDartPos.TabIndex = 55
        Me.cmbSideDartPos.Visible = False
        CType(Me.LabelControl112.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl112.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl112.Location = New System.Drawing.Point(360, 477)
        Me.LabelControl112.Name = "LabelControl112"
        Me.LabelControl112.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl112.TabIndex = 53
        Me.LabelControl112.Text = "Side Dart:"
        Me.LabelControl112.Visible = False
        CType(Me.LabelControl97.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl97.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl97.Location = New System.Drawing.Point(639, 452)
        Me.LabelControl97.Name = "LabelControl97"
        Me.LabelControl97.Size = New System.Drawing.Size(104, 16)
        Me.LabelControl97.TabIndex = 40
        Me.LabelControl97.Text = "Raise Waistline:"
        Me.LabelControl97.Visible = False
        Me.optHemSweep3.Location = New System.Drawing.Point(268, 407)
        Me.optHemSweep3.Name = "optHemSweep3"
        CType(Me.optHemSweep3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optHemSweep3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optHemSweep3.Properties.Caption = "Tapered"
        Me.optHemSweep3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optHemSweep3.Properties.RadioGroupIndex = 1
        Me.optHemSweep3.Size = New System.Drawing.Size(79, 20)
        Me.optHemSweep3.TabIndex = 127
        Me.optHemSweep3.TabStop = False
        Me.optHemSweep3.Tag = "3"
        Me.optHemSweep3.Visible = False
        CType(Me.LabelControl107.Appearance, DevExpress.Utils.AppearanceObject).Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.LabelControl107.Appearance.Options, DevExpress.Utils.AppearanceOptions).UseFont = True
        Me.LabelControl107.Location = New System.Drawing.Point(639, 363)
        Me.LabelControl107.Name = "LabelControl107"
        Me.LabelControl107.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl107.TabIndex = 127
        Me.LabelControl107.Text = "Tummy Adj.:"
        Me.LabelControl107.Visible = False
        Me.grpLength.Appearance.BackColor = System.Drawing.Color.White
        Me.grpLength.Appearance.Options.UseBackColor = True
        Me.grpLength.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLength.AppearanceCaption.Options.UseFont = True
        Me.grpLength.Controls.Add(Me.XtraScrollableControl22)
        Me.grpLength.Location = New System.Drawing.Point(78, 426)
        Me.grpLength.Name = "grpLength"
        Me.grpLength.Size = New System.Drawing.Size(134, 153)
        Me.grpLength.TabIndex = 128
        Me.grpLength.Text = "Blouse Length"
        Me.grpLength.Visible = False
        Me.XtraScrollableControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl22.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl22.Controls.Add(Me.optSheathLength5)
        Me.XtraScrollableControl22.Controls.Add(Me.optSheathLength4)
        Me.XtraScrollableControl22.Controls.Add(Me.optSheathLength3)
        Me.XtraScrollableControl22.Controls.Add(Me.optSheathLength2)
        Me.XtraScrollableControl22.Controls.Add(Me.optSheathLength1)
        Me.XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl22.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl22.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl22.Name = "XtraScrollableControl22"
        Me.XtraScrollableControl22.Size = New System.Drawing.Size(130, 128)
        Me.XtraScrollableControl22.TabIndex = 0
        Me.optSheathLength5.Location = New System.Drawing.Point(7, 97)
        Me.optSheathLength5.Name = "optSheathLength5"
        CType(Me.optSheathLength5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSheathLength5.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSheathLength5.Properties.Caption = "Knee"
        Me.optSheathLength5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength5.Properties.RadioGroupIndex = 1
        Me.optSheathLength5.Size = New System.Drawing.Size(79, 20)
        Me.optSheathLength5.TabIndex = 3
        Me.optSheathLength5.TabStop = False
        Me.optSheathLength5.Tag = "5"
        Me.optSheathLength4.Location = New System.Drawing.Point(7, 74)
        Me.optSheathLength4.Name = "optSheathLength4"
        CType(Me.optSheathLength4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSheathLength4.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSheathLength4.Properties.Caption = "Mid Thigh"
        Me.optSheathLength4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength4.Properties.RadioGroupIndex = 1
        Me.optSheathLength4.Size = New System.Drawing.Size(79, 20)
        Me.optSheathLength4.TabIndex = 3
        Me.optSheathLength4.TabStop = False
        Me.optSheathLength4.Tag = "4"
        Me.optSheathLength3.Location = New System.Drawing.Point(7, 52)
        Me.optSheathLength3.Name = "optSheathLength3"
        CType(Me.optSheathLength3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSheathLength3.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSheathLength3.Properties.Caption = "Hip"
        Me.optSheathLength3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength3.Properties.RadioGroupIndex = 1
        Me.optSheathLength3.Size = New System.Drawing.Size(79, 20)
        Me.optSheathLength3.TabIndex = 2
        Me.optSheathLength3.TabStop = False
        Me.optSheathLength3.Tag = "3"
        Me.optSheathLength2.Location = New System.Drawing.Point(7, 30)
        Me.optSheathLength2.Name = "optSheathLength2"
        CType(Me.optSheathLength2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSheathLength2.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSheathLength2.Properties.Caption = "High Hip"
        Me.optSheathLength2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength2.Properties.RadioGroupIndex = 1
        Me.optSheathLength2.Size = New System.Drawing.Size(79, 20)
        Me.optSheathLength2.TabIndex = 1
        Me.optSheathLength2.TabStop = False
        Me.optSheathLength2.Tag = "2"
        Me.optSheathLength1.EditValue = True
        Me.optSheathLength1.Location = New System.Drawing.Point(7, 8)
        Me.optSheathLength1.Name = "optSheathLength1"
        CType(Me.optSheathLength1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optSheathLength1.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optSheathLength1.Properties.Caption = "Waist"
        Me.optSheathLength1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSheathLength1.Properties.RadioGroupIndex = 1
        Me.optSheathLength1.Size = New System.Drawing.Size(66, 20)
        Me.optSheathLength1.TabIndex = 0
        Me.optSheathLength1.Tag = "1"
        Me.cmbTummyAdj.Enabled = False
        Me.cmbTummyAdj.Location = New System.Drawing.Point(651, 395)
        Me.cmbTummyAdj.Name = "cmbTummyAdj"
        CType(Me.cmbTummyAdj.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.cmbTummyAdj.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        CType(Me.cmbTummyAdj.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.cmbTummyAdj.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbTummyAdj.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTummyAdj.Size = New System.Drawing.Size(63, 22)
        Me.cmbTummyAdj.TabIndex = 128
        Me.cmbTummyAdj.Visible = False
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(450, 91)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(82, 19)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBack.TabIndex = 126
        Me.picBack.TabStop = False
        Me.picBack.Visible = False
        Me.optClosure15.Location = New System.Drawing.Point(129, 270)
        Me.optClosure15.Name = "optClosure15"
        CType(Me.optClosure15.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optClosure15.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optClosure15.Properties.Caption = "Front Opening"
        Me.optClosure15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure15.Properties.RadioGroupIndex = 1
        Me.optClosure15.Size = New System.Drawing.Size(105, 20)
        Me.optClosure15.TabIndex = 0
        Me.optClosure15.TabStop = False
        Me.optClosure15.Tag = "15"
        Me.optClosure15.Visible = False
        Me.optFDarts18.Location = New System.Drawing.Point(397, 431)
        Me.optFDarts18.Name = "optFDarts18"
        CType(Me.optFDarts18.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFDarts18.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFDarts18.Properties.Caption = "Intersecting Gathered"
        Me.optFDarts18.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts18.Properties.RadioGroupIndex = 1
        Me.optFDarts18.Size = New System.Drawing.Size(105, 20)
        Me.optFDarts18.TabIndex = 18
        Me.optFDarts18.TabStop = False
        Me.optFDarts18.Tag = "18"
        Me.optFDarts18.Visible = False
        Me.optFDarts15.Location = New System.Drawing.Point(397, 376)
        Me.optFDarts15.Name = "optFDarts15"
        CType(Me.optFDarts15.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optFDarts15.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optFDarts15.Properties.Caption = "Intersecting"
        Me.optFDarts15.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFDarts15.Properties.RadioGroupIndex = 1
        Me.optFDarts15.Size = New System.Drawing.Size(105, 20)
        Me.optFDarts15.TabIndex = 18
        Me.optFDarts15.TabStop = False
        Me.optFDarts15.Tag = "15"
        Me.optFDarts15.Visible = False
        Me.GroupControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl15.Appearance.Options.UseBackColor = True
        Me.GroupControl15.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl15.AppearanceCaption.Options.UseFont = True
        Me.GroupControl15.Controls.Add(Me.XtraScrollableControl58)
        Me.GroupControl15.Location = New System.Drawing.Point(142, 110)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(134, 91)
        Me.GroupControl15.TabIndex = 43
        Me.GroupControl15.Text = "Closure Style"
        Me.GroupControl15.Visible = False
        Me.XtraScrollableControl58.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl58.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl58.Controls.Add(Me.chkBClosureStyle)
        Me.XtraScrollableControl58.Controls.Add(Me.chkFClosureStyle)
        Me.XtraScrollableControl58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl58.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl58.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl58.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl58.Name = "XtraScrollableControl58"
        Me.XtraScrollableControl58.Size = New System.Drawing.Size(130, 66)
        Me.XtraScrollableControl58.TabIndex = 0
        Me.chkBClosureStyle.Location = New System.Drawing.Point(8, 39)
        Me.chkBClosureStyle.Name = "chkBClosureStyle"
        CType(Me.chkBClosureStyle.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.chkBClosureStyle.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.chkBClosureStyle.Properties.Caption = "Split Back"
        Me.chkBClosureStyle.Size = New System.Drawing.Size(104, 20)
        Me.chkBClosureStyle.TabIndex = 1
        Me.chkFClosureStyle.Enabled = False
        Me.chkFClosureStyle.Location = New System.Drawing.Point(8, 12)
        Me.chkFClosureStyle.Name = "chkFClosureStyle"
        CType(Me.chkFClosureStyle.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.chkFClosureStyle.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.chkFClosureStyle.Properties.Caption = "Split Front"
        Me.chkFClosureStyle.Size = New System.Drawing.Size(101, 20)
        Me.chkFClosureStyle.TabIndex = 0
        Me.optClosure6.Location = New System.Drawing.Point(130, 220)
        Me.optClosure6.Name = "optClosure6"
        CType(Me.optClosure6.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optClosure6.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).Appearance.Options.UseFont = True
        Me.optClosure6.Properties.Caption = "Back Button"
        Me.optClosure6.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optClosure6.Properties.RadioGroupIndex = 1
    End Sub
#End Region
End Class
