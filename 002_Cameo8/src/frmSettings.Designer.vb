Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.cboTableBodyFontSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cboTableBodyColor = New DevExpress.XtraEditors.ColorEdit()
        Me.cboTableBodyFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.cboStepLabelFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.cboStepLabelFontSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboStepLabelColor = New DevExpress.XtraEditors.ColorEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.cboSectionTitleFontSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboSectionTitleFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSectionTitleColor = New DevExpress.XtraEditors.ColorEdit()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSectionDividers = New DevExpress.XtraEditors.CheckEdit()
        Me.cboSectionDividerColor = New DevExpress.XtraEditors.ColorEdit()
        Me.cboSectionDividerFontSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSectionDivider = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.cboBodyFontSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.cboBodyColor = New DevExpress.XtraEditors.ColorEdit()
        Me.cboBodyFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbLanguage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.optBodyType2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType0 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.optLineWidth3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAllToBlack = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSuppressPrint = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.chkOptionalData = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTouchMode = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbSkin = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tabAlerts = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkMeasurements = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSeams = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintPDF = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPrintMarks = New DevExpress.XtraEditors.CheckEdit()
        Me.tabUpdates = New DevExpress.XtraTab.XtraTabPage()
        Me.lblLastUpdate = New DevExpress.XtraEditors.LabelControl()
        Me.lnkUpdate = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.tabCompany = New DevExpress.XtraTab.XtraTabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnClearWatermark = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWatermark = New DevExpress.XtraEditors.SimpleButton()
        Me.picWatermark = New System.Windows.Forms.PictureBox()
        Me.btnClearLogo = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLogo = New DevExpress.XtraEditors.SimpleButton()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtURL = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCoEmail = New FocusedTextBox.FocusedTextBox()
        Me.txtFax = New FocusedTextBox.FocusedTextBox()
        Me.txtTelephone = New FocusedTextBox.FocusedTextBox()
        Me.txtCountry = New FocusedTextBox.FocusedTextBox()
        Me.txtZip = New FocusedTextBox.FocusedTextBox()
        Me.txtState = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress2 = New FocusedTextBox.FocusedTextBox()
        Me.txtAddress1 = New FocusedTextBox.FocusedTextBox()
        Me.txtCity = New FocusedTextBox.FocusedTextBox()
        Me.txtContact = New FocusedTextBox.FocusedTextBox()
        Me.txtCompany = New FocusedTextBox.FocusedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tabGarmentTypes = New DevExpress.XtraTab.XtraTabPage()
        Me.lstGarmentType = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.imgGarments = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optBodyType5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType3 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtGarmentType = New FocusedTextBox.FocusedTextBox()
        Me.tabSeasons = New DevExpress.XtraTab.XtraTabPage()
        Me.lstSeasons = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl13 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtSeason = New FocusedTextBox.FocusedTextBox()
        Me.tabUpgrade = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.btnUpgrade = New DevExpress.XtraEditors.SimpleButton()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.OD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.cboTableBodyFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTableBodyColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTableBodyFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.cboStepLabelFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStepLabelFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStepLabelColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.cboSectionTitleFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSectionTitleFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSectionTitleColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        CType(Me.chkSectionDividers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSectionDividerColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSectionDividerFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSectionDivider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl16.SuspendLayout()
        CType(Me.cboBodyFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBodyColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBodyFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.cmbLanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.optBodyType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.chkOptionalData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTouchMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.cmbSkin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAlerts.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkMeasurements.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintPDF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintMarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUpdates.SuspendLayout()
        Me.tabCompany.SuspendLayout()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGarmentTypes.SuspendLayout()
        CType(Me.lstGarmentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.optBodyType5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.tabSeasons.SuspendLayout()
        CType(Me.lstSeasons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        Me.XtraScrollableControl13.SuspendLayout()
        Me.tabUpgrade.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.Appearance.BackColor = System.Drawing.Color.White
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.tabAll.Appearance.Options.UseBackColor = True
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(0, 51)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabSettings
        Me.tabAll.Size = New System.Drawing.Size(1267, 735)
        Me.tabAll.TabIndex = 184
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSettings, Me.tabAlerts, Me.tabUpdates, Me.tabCompany, Me.tabGarmentTypes, Me.tabSeasons, Me.tabUpgrade})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition1
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.XtraScrollableControl5)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(1265, 691)
        Me.tabSettings.Text = "Settings"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl7)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl6)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl8)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl13)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl16)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl39)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl9)
        Me.XtraScrollableControl5.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1265, 691)
        Me.XtraScrollableControl5.TabIndex = 183
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.cboTableBodyFontSize)
        Me.GroupControl7.Controls.Add(Me.LabelControl2)
        Me.GroupControl7.Controls.Add(Me.cboTableBodyColor)
        Me.GroupControl7.Controls.Add(Me.cboTableBodyFont)
        Me.GroupControl7.Controls.Add(Me.LabelControl3)
        Me.GroupControl7.Controls.Add(Me.LabelControl9)
        Me.GroupControl7.Location = New System.Drawing.Point(639, 197)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(282, 170)
        Me.GroupControl7.TabIndex = 220
        Me.GroupControl7.Text = "Table Body Text Settings"
        '
        'cboTableBodyFontSize
        '
        Me.cboTableBodyFontSize.Location = New System.Drawing.Point(172, 84)
        Me.cboTableBodyFontSize.Name = "cboTableBodyFontSize"
        Me.cboTableBodyFontSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboTableBodyFontSize.Properties.Appearance.Options.UseFont = True
        Me.cboTableBodyFontSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboTableBodyFontSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTableBodyFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTableBodyFontSize.Properties.DropDownRows = 10
        Me.cboTableBodyFontSize.Size = New System.Drawing.Size(87, 24)
        Me.cboTableBodyFontSize.TabIndex = 180
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(18, 49)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(41, 18)
        Me.LabelControl2.TabIndex = 141
        Me.LabelControl2.Text = "Font:"
        '
        'cboTableBodyColor
        '
        Me.cboTableBodyColor.EditValue = System.Drawing.Color.Empty
        Me.cboTableBodyColor.Location = New System.Drawing.Point(88, 121)
        Me.cboTableBodyColor.Name = "cboTableBodyColor"
        Me.cboTableBodyColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboTableBodyColor.Properties.Appearance.Options.UseFont = True
        Me.cboTableBodyColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTableBodyColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboTableBodyColor.Properties.ShowCustomColors = False
        Me.cboTableBodyColor.Properties.ShowSystemColors = False
        Me.cboTableBodyColor.Size = New System.Drawing.Size(171, 24)
        Me.cboTableBodyColor.TabIndex = 202
        '
        'cboTableBodyFont
        '
        Me.cboTableBodyFont.Location = New System.Drawing.Point(88, 43)
        Me.cboTableBodyFont.Name = "cboTableBodyFont"
        Me.cboTableBodyFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboTableBodyFont.Properties.Appearance.Options.UseFont = True
        Me.cboTableBodyFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboTableBodyFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTableBodyFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTableBodyFont.Properties.DropDownRows = 10
        Me.cboTableBodyFont.Size = New System.Drawing.Size(171, 24)
        Me.cboTableBodyFont.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(18, 90)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl3.TabIndex = 141
        Me.LabelControl3.Text = "Font Size:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(18, 124)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl9.TabIndex = 201
        Me.LabelControl9.Text = "Color:"
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.LabelControl23)
        Me.GroupControl6.Controls.Add(Me.cboStepLabelFont)
        Me.GroupControl6.Controls.Add(Me.LabelControl24)
        Me.GroupControl6.Controls.Add(Me.cboStepLabelFontSize)
        Me.GroupControl6.Controls.Add(Me.cboStepLabelColor)
        Me.GroupControl6.Controls.Add(Me.LabelControl25)
        Me.GroupControl6.Location = New System.Drawing.Point(322, 197)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(297, 170)
        Me.GroupControl6.TabIndex = 219
        Me.GroupControl6.Text = "Step Label Settings"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(17, 50)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(41, 18)
        Me.LabelControl23.TabIndex = 183
        Me.LabelControl23.Text = "Font:"
        '
        'cboStepLabelFont
        '
        Me.cboStepLabelFont.Location = New System.Drawing.Point(69, 47)
        Me.cboStepLabelFont.Name = "cboStepLabelFont"
        Me.cboStepLabelFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboStepLabelFont.Properties.Appearance.Options.UseFont = True
        Me.cboStepLabelFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboStepLabelFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboStepLabelFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStepLabelFont.Properties.DropDownRows = 10
        Me.cboStepLabelFont.Size = New System.Drawing.Size(203, 24)
        Me.cboStepLabelFont.TabIndex = 181
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(17, 87)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl24.TabIndex = 182
        Me.LabelControl24.Text = "Font Size:"
        '
        'cboStepLabelFontSize
        '
        Me.cboStepLabelFontSize.Location = New System.Drawing.Point(185, 84)
        Me.cboStepLabelFontSize.Name = "cboStepLabelFontSize"
        Me.cboStepLabelFontSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboStepLabelFontSize.Properties.Appearance.Options.UseFont = True
        Me.cboStepLabelFontSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboStepLabelFontSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboStepLabelFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStepLabelFontSize.Properties.DropDownRows = 10
        Me.cboStepLabelFontSize.Size = New System.Drawing.Size(87, 24)
        Me.cboStepLabelFontSize.TabIndex = 184
        '
        'cboStepLabelColor
        '
        Me.cboStepLabelColor.EditValue = System.Drawing.Color.Empty
        Me.cboStepLabelColor.Location = New System.Drawing.Point(101, 121)
        Me.cboStepLabelColor.Name = "cboStepLabelColor"
        Me.cboStepLabelColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboStepLabelColor.Properties.Appearance.Options.UseFont = True
        Me.cboStepLabelColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStepLabelColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboStepLabelColor.Properties.ShowCustomColors = False
        Me.cboStepLabelColor.Properties.ShowSystemColors = False
        Me.cboStepLabelColor.Size = New System.Drawing.Size(171, 24)
        Me.cboStepLabelColor.TabIndex = 198
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(18, 121)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl25.TabIndex = 197
        Me.LabelControl25.Text = "Color:"
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.cboSectionTitleFontSize)
        Me.GroupControl8.Controls.Add(Me.cboSectionTitleFont)
        Me.GroupControl8.Controls.Add(Me.LabelControl20)
        Me.GroupControl8.Controls.Add(Me.LabelControl4)
        Me.GroupControl8.Controls.Add(Me.LabelControl19)
        Me.GroupControl8.Controls.Add(Me.cboSectionTitleColor)
        Me.GroupControl8.Location = New System.Drawing.Point(322, 15)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(297, 171)
        Me.GroupControl8.TabIndex = 218
        Me.GroupControl8.Text = "Section Title Settings"
        '
        'cboSectionTitleFontSize
        '
        Me.cboSectionTitleFontSize.Location = New System.Drawing.Point(185, 87)
        Me.cboSectionTitleFontSize.Name = "cboSectionTitleFontSize"
        Me.cboSectionTitleFontSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionTitleFontSize.Properties.Appearance.Options.UseFont = True
        Me.cboSectionTitleFontSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionTitleFontSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSectionTitleFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionTitleFontSize.Properties.DropDownRows = 10
        Me.cboSectionTitleFontSize.Size = New System.Drawing.Size(87, 24)
        Me.cboSectionTitleFontSize.TabIndex = 206
        '
        'cboSectionTitleFont
        '
        Me.cboSectionTitleFont.Location = New System.Drawing.Point(69, 46)
        Me.cboSectionTitleFont.Name = "cboSectionTitleFont"
        Me.cboSectionTitleFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionTitleFont.Properties.Appearance.Options.UseFont = True
        Me.cboSectionTitleFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionTitleFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSectionTitleFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionTitleFont.Properties.DropDownRows = 10
        Me.cboSectionTitleFont.Size = New System.Drawing.Size(203, 24)
        Me.cboSectionTitleFont.TabIndex = 203
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(14, 123)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl20.TabIndex = 207
        Me.LabelControl20.Text = "Color:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(13, 49)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(41, 18)
        Me.LabelControl4.TabIndex = 204
        Me.LabelControl4.Text = "Font:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(13, 90)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl19.TabIndex = 205
        Me.LabelControl19.Text = "Font Size:"
        '
        'cboSectionTitleColor
        '
        Me.cboSectionTitleColor.EditValue = System.Drawing.Color.Empty
        Me.cboSectionTitleColor.Location = New System.Drawing.Point(101, 124)
        Me.cboSectionTitleColor.Name = "cboSectionTitleColor"
        Me.cboSectionTitleColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionTitleColor.Properties.Appearance.Options.UseFont = True
        Me.cboSectionTitleColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionTitleColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboSectionTitleColor.Properties.ShowCustomColors = False
        Me.cboSectionTitleColor.Properties.ShowSystemColors = False
        Me.cboSectionTitleColor.Size = New System.Drawing.Size(171, 24)
        Me.cboSectionTitleColor.TabIndex = 208
        '
        'GroupControl13
        '
        Me.GroupControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl13.Appearance.Options.UseBackColor = True
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.LabelControl32)
        Me.GroupControl13.Controls.Add(Me.chkSectionDividers)
        Me.GroupControl13.Controls.Add(Me.cboSectionDividerColor)
        Me.GroupControl13.Controls.Add(Me.cboSectionDividerFontSize)
        Me.GroupControl13.Controls.Add(Me.LabelControl5)
        Me.GroupControl13.Controls.Add(Me.LabelControl6)
        Me.GroupControl13.Controls.Add(Me.cboSectionDivider)
        Me.GroupControl13.Location = New System.Drawing.Point(322, 384)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(297, 172)
        Me.GroupControl13.TabIndex = 216
        Me.GroupControl13.Text = "Section Divider Settings"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(24, 104)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl32.TabIndex = 211
        Me.LabelControl32.Text = "Font Size:"
        '
        'chkSectionDividers
        '
        Me.chkSectionDividers.Location = New System.Drawing.Point(34, 137)
        Me.chkSectionDividers.Name = "chkSectionDividers"
        Me.chkSectionDividers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSectionDividers.Properties.Appearance.Options.UseFont = True
        Me.chkSectionDividers.Properties.Caption = "Include Section Dividers"
        Me.chkSectionDividers.Size = New System.Drawing.Size(233, 22)
        Me.chkSectionDividers.TabIndex = 140
        '
        'cboSectionDividerColor
        '
        Me.cboSectionDividerColor.EditValue = System.Drawing.Color.Empty
        Me.cboSectionDividerColor.Location = New System.Drawing.Point(88, 66)
        Me.cboSectionDividerColor.Name = "cboSectionDividerColor"
        Me.cboSectionDividerColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionDividerColor.Properties.Appearance.Options.UseFont = True
        Me.cboSectionDividerColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionDividerColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboSectionDividerColor.Properties.ShowCustomColors = False
        Me.cboSectionDividerColor.Properties.ShowSystemColors = False
        Me.cboSectionDividerColor.Size = New System.Drawing.Size(184, 24)
        Me.cboSectionDividerColor.TabIndex = 145
        '
        'cboSectionDividerFontSize
        '
        Me.cboSectionDividerFontSize.Location = New System.Drawing.Point(185, 101)
        Me.cboSectionDividerFontSize.Name = "cboSectionDividerFontSize"
        Me.cboSectionDividerFontSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionDividerFontSize.Properties.Appearance.Options.UseFont = True
        Me.cboSectionDividerFontSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionDividerFontSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSectionDividerFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionDividerFontSize.Properties.DropDownRows = 10
        Me.cboSectionDividerFontSize.Size = New System.Drawing.Size(87, 24)
        Me.cboSectionDividerFontSize.TabIndex = 212
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(24, 37)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(44, 18)
        Me.LabelControl5.TabIndex = 142
        Me.LabelControl5.Text = "Style:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(24, 72)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl6.TabIndex = 144
        Me.LabelControl6.Text = "Color:"
        '
        'cboSectionDivider
        '
        Me.cboSectionDivider.Location = New System.Drawing.Point(88, 31)
        Me.cboSectionDivider.Name = "cboSectionDivider"
        Me.cboSectionDivider.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionDivider.Properties.Appearance.Options.UseFont = True
        Me.cboSectionDivider.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboSectionDivider.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSectionDivider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSectionDivider.Size = New System.Drawing.Size(184, 24)
        Me.cboSectionDivider.TabIndex = 143
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.cboBodyFontSize)
        Me.GroupControl16.Controls.Add(Me.LabelControl27)
        Me.GroupControl16.Controls.Add(Me.cboBodyColor)
        Me.GroupControl16.Controls.Add(Me.cboBodyFont)
        Me.GroupControl16.Controls.Add(Me.LabelControl29)
        Me.GroupControl16.Controls.Add(Me.LabelControl30)
        Me.GroupControl16.Location = New System.Drawing.Point(639, 15)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(282, 172)
        Me.GroupControl16.TabIndex = 211
        Me.GroupControl16.Text = "Body Text Settings"
        '
        'cboBodyFontSize
        '
        Me.cboBodyFontSize.Location = New System.Drawing.Point(172, 84)
        Me.cboBodyFontSize.Name = "cboBodyFontSize"
        Me.cboBodyFontSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboBodyFontSize.Properties.Appearance.Options.UseFont = True
        Me.cboBodyFontSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboBodyFontSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboBodyFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBodyFontSize.Properties.DropDownRows = 10
        Me.cboBodyFontSize.Size = New System.Drawing.Size(87, 24)
        Me.cboBodyFontSize.TabIndex = 180
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(18, 49)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(41, 18)
        Me.LabelControl27.TabIndex = 141
        Me.LabelControl27.Text = "Font:"
        '
        'cboBodyColor
        '
        Me.cboBodyColor.EditValue = System.Drawing.Color.Empty
        Me.cboBodyColor.Location = New System.Drawing.Point(88, 121)
        Me.cboBodyColor.Name = "cboBodyColor"
        Me.cboBodyColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboBodyColor.Properties.Appearance.Options.UseFont = True
        Me.cboBodyColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBodyColor.Properties.NullColor = System.Drawing.Color.Empty
        Me.cboBodyColor.Properties.ShowCustomColors = False
        Me.cboBodyColor.Properties.ShowSystemColors = False
        Me.cboBodyColor.Size = New System.Drawing.Size(171, 24)
        Me.cboBodyColor.TabIndex = 202
        '
        'cboBodyFont
        '
        Me.cboBodyFont.Location = New System.Drawing.Point(88, 43)
        Me.cboBodyFont.Name = "cboBodyFont"
        Me.cboBodyFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboBodyFont.Properties.Appearance.Options.UseFont = True
        Me.cboBodyFont.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.cboBodyFont.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboBodyFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBodyFont.Properties.DropDownRows = 10
        Me.cboBodyFont.Size = New System.Drawing.Size(171, 24)
        Me.cboBodyFont.TabIndex = 1
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(18, 90)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(77, 18)
        Me.LabelControl29.TabIndex = 141
        Me.LabelControl29.Text = "Font Size:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(18, 124)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl30.TabIndex = 201
        Me.LabelControl30.Text = "Color:"
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.optUnits0)
        Me.GroupControl39.Controls.Add(Me.optUnits1)
        Me.GroupControl39.Location = New System.Drawing.Point(21, 15)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(282, 59)
        Me.GroupControl39.TabIndex = 174
        Me.GroupControl39.Text = "Display Units"
        '
        'optUnits0
        '
        Me.optUnits0.EditValue = True
        Me.optUnits0.Location = New System.Drawing.Point(55, 29)
        Me.optUnits0.Name = "optUnits0"
        Me.optUnits0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits0.Properties.Appearance.Options.UseFont = True
        Me.optUnits0.Properties.Caption = "Inches"
        Me.optUnits0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits0.Properties.RadioGroupIndex = 1
        Me.optUnits0.Size = New System.Drawing.Size(80, 19)
        Me.optUnits0.TabIndex = 11
        Me.optUnits0.Tag = "0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(142, 29)
        Me.optUnits1.Name = "optUnits1"
        Me.optUnits1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optUnits1.Properties.Appearance.Options.UseFont = True
        Me.optUnits1.Properties.Caption = "Centimeters"
        Me.optUnits1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optUnits1.Properties.RadioGroupIndex = 1
        Me.optUnits1.Size = New System.Drawing.Size(119, 19)
        Me.optUnits1.TabIndex = 0
        Me.optUnits1.TabStop = False
        Me.optUnits1.Tag = "1"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.cmbLanguage)
        Me.GroupControl4.Location = New System.Drawing.Point(683, 404)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(305, 70)
        Me.GroupControl4.TabIndex = 182
        Me.GroupControl4.Text = "Language"
        Me.GroupControl4.Visible = False
        '
        'cmbLanguage
        '
        Me.cmbLanguage.Location = New System.Drawing.Point(18, 30)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.Properties.Appearance.Options.UseFont = True
        Me.cmbLanguage.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLanguage.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLanguage.Size = New System.Drawing.Size(253, 22)
        Me.cmbLanguage.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.optBodyType2)
        Me.GroupControl2.Controls.Add(Me.optBodyType1)
        Me.GroupControl2.Controls.Add(Me.optBodyType0)
        Me.GroupControl2.Location = New System.Drawing.Point(21, 82)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(282, 67)
        Me.GroupControl2.TabIndex = 176
        Me.GroupControl2.Text = "Body Type"
        '
        'optBodyType2
        '
        Me.optBodyType2.Location = New System.Drawing.Point(179, 33)
        Me.optBodyType2.Name = "optBodyType2"
        Me.optBodyType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType2.Properties.Appearance.Options.UseFont = True
        Me.optBodyType2.Properties.Caption = "Children"
        Me.optBodyType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType2.Properties.RadioGroupIndex = 1
        Me.optBodyType2.Size = New System.Drawing.Size(82, 19)
        Me.optBodyType2.TabIndex = 292
        Me.optBodyType2.TabStop = False
        Me.optBodyType2.Tag = "2"
        '
        'optBodyType1
        '
        Me.optBodyType1.Location = New System.Drawing.Point(115, 33)
        Me.optBodyType1.Name = "optBodyType1"
        Me.optBodyType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType1.Properties.Appearance.Options.UseFont = True
        Me.optBodyType1.Properties.Caption = "Men"
        Me.optBodyType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType1.Properties.RadioGroupIndex = 1
        Me.optBodyType1.Size = New System.Drawing.Size(58, 19)
        Me.optBodyType1.TabIndex = 291
        Me.optBodyType1.TabStop = False
        Me.optBodyType1.Tag = "1"
        '
        'optBodyType0
        '
        Me.optBodyType0.Location = New System.Drawing.Point(22, 33)
        Me.optBodyType0.Name = "optBodyType0"
        Me.optBodyType0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType0.Properties.Appearance.Options.UseFont = True
        Me.optBodyType0.Properties.Caption = "Women"
        Me.optBodyType0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType0.Properties.RadioGroupIndex = 1
        Me.optBodyType0.Size = New System.Drawing.Size(77, 19)
        Me.optBodyType0.TabIndex = 290
        Me.optBodyType0.TabStop = False
        Me.optBodyType0.Tag = "0"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.GroupControl14)
        Me.GroupControl1.Controls.Add(Me.chkAllToBlack)
        Me.GroupControl1.Controls.Add(Me.chkSuppressPrint)
        Me.GroupControl1.Location = New System.Drawing.Point(21, 381)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(282, 175)
        Me.GroupControl1.TabIndex = 175
        Me.GroupControl1.Text = "Print Settings"
        '
        'GroupControl14
        '
        Me.GroupControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl14.Appearance.Options.UseBackColor = True
        Me.GroupControl14.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl14.AppearanceCaption.Options.UseFont = True
        Me.GroupControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupControl14.Controls.Add(Me.optLineWidth3)
        Me.GroupControl14.Controls.Add(Me.optLineWidth1)
        Me.GroupControl14.Controls.Add(Me.optLineWidth2)
        Me.GroupControl14.Location = New System.Drawing.Point(12, 27)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(258, 66)
        Me.GroupControl14.TabIndex = 294
        Me.GroupControl14.Text = "Line Width"
        '
        'optLineWidth3
        '
        Me.optLineWidth3.Location = New System.Drawing.Point(177, 29)
        Me.optLineWidth3.Name = "optLineWidth3"
        Me.optLineWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optLineWidth3.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth3.Properties.Caption = "Bold"
        Me.optLineWidth3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth3.Properties.RadioGroupIndex = 1
        Me.optLineWidth3.Size = New System.Drawing.Size(72, 19)
        Me.optLineWidth3.TabIndex = 11
        Me.optLineWidth3.TabStop = False
        Me.optLineWidth3.Tag = "2"
        '
        'optLineWidth1
        '
        Me.optLineWidth1.EditValue = True
        Me.optLineWidth1.Location = New System.Drawing.Point(15, 29)
        Me.optLineWidth1.Name = "optLineWidth1"
        Me.optLineWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optLineWidth1.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth1.Properties.Caption = "Normal"
        Me.optLineWidth1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth1.Properties.RadioGroupIndex = 1
        Me.optLineWidth1.Size = New System.Drawing.Size(72, 19)
        Me.optLineWidth1.TabIndex = 9
        Me.optLineWidth1.Tag = "0"
        '
        'optLineWidth2
        '
        Me.optLineWidth2.Location = New System.Drawing.Point(93, 29)
        Me.optLineWidth2.Name = "optLineWidth2"
        Me.optLineWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optLineWidth2.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth2.Properties.Caption = "Medium"
        Me.optLineWidth2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optLineWidth2.Properties.RadioGroupIndex = 1
        Me.optLineWidth2.Size = New System.Drawing.Size(85, 19)
        Me.optLineWidth2.TabIndex = 10
        Me.optLineWidth2.TabStop = False
        Me.optLineWidth2.Tag = "1"
        '
        'chkAllToBlack
        '
        Me.chkAllToBlack.Location = New System.Drawing.Point(16, 106)
        Me.chkAllToBlack.Name = "chkAllToBlack"
        Me.chkAllToBlack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkAllToBlack.Properties.Appearance.Options.UseFont = True
        Me.chkAllToBlack.Properties.Caption = "All to Black"
        Me.chkAllToBlack.Size = New System.Drawing.Size(135, 20)
        Me.chkAllToBlack.TabIndex = 213
        '
        'chkSuppressPrint
        '
        Me.chkSuppressPrint.Location = New System.Drawing.Point(16, 134)
        Me.chkSuppressPrint.Name = "chkSuppressPrint"
        Me.chkSuppressPrint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkSuppressPrint.Properties.Appearance.Options.UseFont = True
        Me.chkSuppressPrint.Properties.Caption = "Print marks and page numbering"
        Me.chkSuppressPrint.Size = New System.Drawing.Size(238, 20)
        Me.chkSuppressPrint.TabIndex = 140
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.LabelControl13)
        Me.GroupControl9.Controls.Add(Me.chkOptionalData)
        Me.GroupControl9.Controls.Add(Me.chkTouchMode)
        Me.GroupControl9.Location = New System.Drawing.Point(21, 246)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(282, 121)
        Me.GroupControl9.TabIndex = 180
        Me.GroupControl9.Text = "Settings"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Location = New System.Drawing.Point(35, 62)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(219, 34)
        Me.LabelControl13.TabIndex = 297
        Me.LabelControl13.Text = "Always include optional data on charts and summaries"
        '
        'chkOptionalData
        '
        Me.chkOptionalData.Location = New System.Drawing.Point(12, 69)
        Me.chkOptionalData.Name = "chkOptionalData"
        Me.chkOptionalData.Properties.Caption = ""
        Me.chkOptionalData.Size = New System.Drawing.Size(22, 19)
        Me.chkOptionalData.TabIndex = 176
        '
        'chkTouchMode
        '
        Me.chkTouchMode.Location = New System.Drawing.Point(12, 35)
        Me.chkTouchMode.Name = "chkTouchMode"
        Me.chkTouchMode.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkTouchMode.Properties.Appearance.Options.UseFont = True
        Me.chkTouchMode.Properties.Caption = "  Always run in touch screen mode"
        Me.chkTouchMode.Size = New System.Drawing.Size(258, 19)
        Me.chkTouchMode.TabIndex = 174
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.cmbSkin)
        Me.GroupControl5.Location = New System.Drawing.Point(21, 161)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(282, 70)
        Me.GroupControl5.TabIndex = 178
        Me.GroupControl5.Text = "Program Skin"
        '
        'cmbSkin
        '
        Me.cmbSkin.Location = New System.Drawing.Point(23, 30)
        Me.cmbSkin.Name = "cmbSkin"
        Me.cmbSkin.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkin.Properties.Appearance.Options.UseFont = True
        Me.cmbSkin.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkin.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSkin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkin.Properties.DropDownRows = 12
        Me.cmbSkin.Size = New System.Drawing.Size(231, 22)
        Me.cmbSkin.TabIndex = 0
        '
        'tabAlerts
        '
        Me.tabAlerts.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabAlerts.Appearance.Header.Options.UseFont = True
        Me.tabAlerts.Controls.Add(Me.XtraScrollableControl1)
        Me.tabAlerts.ImageOptions.Image = CType(resources.GetObject("tabAlerts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabAlerts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabAlerts.Name = "tabAlerts"
        Me.tabAlerts.Size = New System.Drawing.Size(1265, 691)
        Me.tabAlerts.Text = "Alerts"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.chkMeasurements)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSeams)
        Me.XtraScrollableControl1.Controls.Add(Me.chkPrintPDF)
        Me.XtraScrollableControl1.Controls.Add(Me.chkUpdate)
        Me.XtraScrollableControl1.Controls.Add(Me.chkPrintMarks)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1265, 691)
        Me.XtraScrollableControl1.TabIndex = 331
        '
        'chkMeasurements
        '
        Me.chkMeasurements.Location = New System.Drawing.Point(55, 76)
        Me.chkMeasurements.Name = "chkMeasurements"
        Me.chkMeasurements.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMeasurements.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkMeasurements.Properties.Appearance.Options.UseFont = True
        Me.chkMeasurements.Properties.Appearance.Options.UseForeColor = True
        Me.chkMeasurements.Properties.Caption = "Remind to take optional measurements"
        Me.chkMeasurements.Size = New System.Drawing.Size(436, 22)
        Me.chkMeasurements.TabIndex = 299
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.Location = New System.Drawing.Point(28, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 18)
        Me.LabelControl1.TabIndex = 298
        Me.LabelControl1.Text = "On/Off"
        '
        'chkSeams
        '
        Me.chkSeams.Location = New System.Drawing.Point(55, 110)
        Me.chkSeams.Name = "chkSeams"
        Me.chkSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeams.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSeams.Properties.Appearance.Options.UseFont = True
        Me.chkSeams.Properties.Appearance.Options.UseForeColor = True
        Me.chkSeams.Properties.Caption = "Remind when seam allowances are set to zero"
        Me.chkSeams.Size = New System.Drawing.Size(484, 22)
        Me.chkSeams.TabIndex = 191
        '
        'chkPrintPDF
        '
        Me.chkPrintPDF.Location = New System.Drawing.Point(55, 185)
        Me.chkPrintPDF.Name = "chkPrintPDF"
        Me.chkPrintPDF.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintPDF.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrintPDF.Properties.Appearance.Options.UseFont = True
        Me.chkPrintPDF.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrintPDF.Properties.Caption = "Remind to print to PDF"
        Me.chkPrintPDF.Size = New System.Drawing.Size(321, 22)
        Me.chkPrintPDF.TabIndex = 196
        '
        'chkUpdate
        '
        Me.chkUpdate.EditValue = True
        Me.chkUpdate.Location = New System.Drawing.Point(164, 388)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdate.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkUpdate.Properties.Appearance.Options.UseFont = True
        Me.chkUpdate.Properties.Appearance.Options.UseForeColor = True
        Me.chkUpdate.Properties.Caption = "Remind to check for updates"
        Me.chkUpdate.Size = New System.Drawing.Size(380, 22)
        Me.chkUpdate.TabIndex = 195
        Me.chkUpdate.Visible = False
        '
        'chkPrintMarks
        '
        Me.chkPrintMarks.Location = New System.Drawing.Point(55, 153)
        Me.chkPrintMarks.Name = "chkPrintMarks"
        Me.chkPrintMarks.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintMarks.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrintMarks.Properties.Appearance.Options.UseFont = True
        Me.chkPrintMarks.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrintMarks.Properties.Caption = "Remind when print marks and numbering are turned off"
        Me.chkPrintMarks.Size = New System.Drawing.Size(555, 22)
        Me.chkPrintMarks.TabIndex = 194
        '
        'tabUpdates
        '
        Me.tabUpdates.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabUpdates.Appearance.Header.Options.UseFont = True
        Me.tabUpdates.Controls.Add(Me.lblLastUpdate)
        Me.tabUpdates.Controls.Add(Me.lnkUpdate)
        Me.tabUpdates.Controls.Add(Me.lblUpdates)
        Me.tabUpdates.ImageOptions.Image = CType(resources.GetObject("tabUpdates.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabUpdates.Name = "tabUpdates"
        Me.tabUpdates.Size = New System.Drawing.Size(1265, 691)
        Me.tabUpdates.Text = "Updates"
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblLastUpdate.Appearance.Options.UseFont = True
        Me.lblLastUpdate.Appearance.Options.UseTextOptions = True
        Me.lblLastUpdate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLastUpdate.Location = New System.Drawing.Point(28, 51)
        Me.lblLastUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(288, 18)
        Me.lblLastUpdate.TabIndex = 182
        Me.lblLastUpdate.Text = "This program was last updated on:"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Appearance.Options.UseFont = True
        Me.lnkUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdate.Location = New System.Drawing.Point(28, 181)
        Me.lnkUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(174, 18)
        Me.lnkUpdate.TabIndex = 181
        Me.lnkUpdate.Text = "View Release Notes"
        '
        'lblUpdates
        '
        Me.lblUpdates.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblUpdates.Appearance.Options.UseFont = True
        Me.lblUpdates.Appearance.Options.UseTextOptions = True
        Me.lblUpdates.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdates.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblUpdates.Location = New System.Drawing.Point(28, 91)
        Me.lblUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(703, 65)
        Me.lblUpdates.TabIndex = 180
        Me.lblUpdates.Text = "There is an update available for this progam.  Click Download to access the updat" &
    "e.  Make sure to close this program before installing the updates."
        '
        'tabCompany
        '
        Me.tabCompany.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabCompany.Appearance.Header.Options.UseFont = True
        Me.tabCompany.Controls.Add(Me.Label7)
        Me.tabCompany.Controls.Add(Me.Label6)
        Me.tabCompany.Controls.Add(Me.btnClearWatermark)
        Me.tabCompany.Controls.Add(Me.btnWatermark)
        Me.tabCompany.Controls.Add(Me.picWatermark)
        Me.tabCompany.Controls.Add(Me.btnClearLogo)
        Me.tabCompany.Controls.Add(Me.btnLogo)
        Me.tabCompany.Controls.Add(Me.picLogo)
        Me.tabCompany.Controls.Add(Me.Label31)
        Me.tabCompany.Controls.Add(Me.txtURL)
        Me.tabCompany.Controls.Add(Me.Label15)
        Me.tabCompany.Controls.Add(Me.txtCoEmail)
        Me.tabCompany.Controls.Add(Me.txtFax)
        Me.tabCompany.Controls.Add(Me.txtTelephone)
        Me.tabCompany.Controls.Add(Me.txtCountry)
        Me.tabCompany.Controls.Add(Me.txtZip)
        Me.tabCompany.Controls.Add(Me.txtState)
        Me.tabCompany.Controls.Add(Me.txtAddress2)
        Me.tabCompany.Controls.Add(Me.txtAddress1)
        Me.tabCompany.Controls.Add(Me.txtCity)
        Me.tabCompany.Controls.Add(Me.txtContact)
        Me.tabCompany.Controls.Add(Me.txtCompany)
        Me.tabCompany.Controls.Add(Me.Label1)
        Me.tabCompany.Controls.Add(Me.Label2)
        Me.tabCompany.Controls.Add(Me.Label3)
        Me.tabCompany.Controls.Add(Me.Label14)
        Me.tabCompany.Controls.Add(Me.Label20)
        Me.tabCompany.Controls.Add(Me.Label25)
        Me.tabCompany.Controls.Add(Me.Label26)
        Me.tabCompany.Controls.Add(Me.Label27)
        Me.tabCompany.Controls.Add(Me.Label29)
        Me.tabCompany.Controls.Add(Me.Label30)
        Me.tabCompany.ImageOptions.Image = CType(resources.GetObject("tabCompany.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCompany.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tabCompany.Name = "tabCompany"
        Me.tabCompany.Size = New System.Drawing.Size(1265, 691)
        Me.tabCompany.Text = "Company Info"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(744, 351)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 18)
        Me.Label7.TabIndex = 232
        Me.Label7.Text = "Watermark - 50px by 50px"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(762, 156)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 18)
        Me.Label6.TabIndex = 233
        Me.Label6.Text = "Logo - 400 px by 100 px"
        '
        'btnClearWatermark
        '
        Me.btnClearWatermark.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearWatermark.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnClearWatermark.Appearance.Options.UseBackColor = True
        Me.btnClearWatermark.Appearance.Options.UseFont = True
        Me.btnClearWatermark.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearWatermark.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearWatermark.AppearanceHovered.Options.UseFont = True
        Me.btnClearWatermark.AppearanceHovered.Options.UseForeColor = True
        Me.btnClearWatermark.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearWatermark.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearWatermark.AppearancePressed.Options.UseFont = True
        Me.btnClearWatermark.AppearancePressed.Options.UseForeColor = True
        Me.btnClearWatermark.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClearWatermark.ImageOptions.Image = CType(resources.GetObject("btnClearWatermark.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearWatermark.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClearWatermark.Location = New System.Drawing.Point(961, 255)
        Me.btnClearWatermark.Name = "btnClearWatermark"
        Me.btnClearWatermark.Size = New System.Drawing.Size(60, 66)
        Me.btnClearWatermark.TabIndex = 231
        Me.btnClearWatermark.Tag = "2"
        Me.btnClearWatermark.Text = "Clear"
        Me.btnClearWatermark.ToolTip = "Clear Photo"
        '
        'btnWatermark
        '
        Me.btnWatermark.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWatermark.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnWatermark.Appearance.Options.UseBackColor = True
        Me.btnWatermark.Appearance.Options.UseFont = True
        Me.btnWatermark.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnWatermark.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnWatermark.AppearanceHovered.Options.UseFont = True
        Me.btnWatermark.AppearanceHovered.Options.UseForeColor = True
        Me.btnWatermark.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWatermark.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnWatermark.AppearancePressed.Options.UseFont = True
        Me.btnWatermark.AppearancePressed.Options.UseForeColor = True
        Me.btnWatermark.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnWatermark.ImageOptions.Image = CType(resources.GetObject("btnWatermark.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWatermark.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnWatermark.Location = New System.Drawing.Point(887, 253)
        Me.btnWatermark.Name = "btnWatermark"
        Me.btnWatermark.Size = New System.Drawing.Size(60, 66)
        Me.btnWatermark.TabIndex = 230
        Me.btnWatermark.Tag = "2"
        Me.btnWatermark.Text = "Open"
        Me.btnWatermark.ToolTip = "Open Photo"
        '
        'picWatermark
        '
        Me.picWatermark.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picWatermark.Location = New System.Drawing.Point(748, 237)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.Size = New System.Drawing.Size(100, 100)
        Me.picWatermark.TabIndex = 229
        Me.picWatermark.TabStop = False
        Me.picWatermark.Tag = "2"
        '
        'btnClearLogo
        '
        Me.btnClearLogo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearLogo.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnClearLogo.Appearance.Options.UseBackColor = True
        Me.btnClearLogo.Appearance.Options.UseFont = True
        Me.btnClearLogo.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearLogo.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearLogo.AppearanceHovered.Options.UseFont = True
        Me.btnClearLogo.AppearanceHovered.Options.UseForeColor = True
        Me.btnClearLogo.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearLogo.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearLogo.AppearancePressed.Options.UseFont = True
        Me.btnClearLogo.AppearancePressed.Options.UseForeColor = True
        Me.btnClearLogo.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClearLogo.ImageOptions.Image = CType(resources.GetObject("btnClearLogo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearLogo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClearLogo.Location = New System.Drawing.Point(1138, 64)
        Me.btnClearLogo.Name = "btnClearLogo"
        Me.btnClearLogo.Size = New System.Drawing.Size(60, 66)
        Me.btnClearLogo.TabIndex = 228
        Me.btnClearLogo.Tag = "1"
        Me.btnClearLogo.Text = "Clear"
        Me.btnClearLogo.ToolTip = "Clear Photo"
        '
        'btnLogo
        '
        Me.btnLogo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnLogo.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnLogo.Appearance.Options.UseBackColor = True
        Me.btnLogo.Appearance.Options.UseFont = True
        Me.btnLogo.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLogo.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLogo.AppearanceHovered.Options.UseFont = True
        Me.btnLogo.AppearanceHovered.Options.UseForeColor = True
        Me.btnLogo.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogo.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLogo.AppearancePressed.Options.UseFont = True
        Me.btnLogo.AppearancePressed.Options.UseForeColor = True
        Me.btnLogo.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnLogo.ImageOptions.Image = CType(resources.GetObject("btnLogo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLogo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnLogo.Location = New System.Drawing.Point(1072, 62)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(60, 66)
        Me.btnLogo.TabIndex = 227
        Me.btnLogo.Tag = "1"
        Me.btnLogo.Text = "Open"
        Me.btnLogo.ToolTip = "Open Photo"
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Location = New System.Drawing.Point(705, 44)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(350, 100)
        Me.picLogo.TabIndex = 226
        Me.picLogo.TabStop = False
        Me.picLogo.Tag = "1"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(27, 44)
        Me.Label31.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 18)
        Me.Label31.TabIndex = 219
        Me.Label31.Text = "Company:"
        '
        'txtURL
        '
        Me.txtURL.CharacterOnly = False
        Me.txtURL.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtURL.EnterKey = False
        Me.txtURL.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.Location = New System.Drawing.Point(187, 338)
        Me.txtURL.Mandatory = False
        Me.txtURL.MandatoryColor = System.Drawing.Color.Empty
        Me.txtURL.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.NumericOnly = False
        Me.txtURL.ReplaceApostrophe = True
        Me.txtURL.ReplaceChar = False
        Me.txtURL.ReplacePeriod = False
        Me.txtURL.SelectAllText = False
        Me.txtURL.Size = New System.Drawing.Size(476, 27)
        Me.txtURL.TabIndex = 206
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(27, 341)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 18)
        Me.Label15.TabIndex = 217
        Me.Label15.Text = "URL:"
        '
        'txtCoEmail
        '
        Me.txtCoEmail.CharacterOnly = False
        Me.txtCoEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCoEmail.EnterKey = False
        Me.txtCoEmail.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoEmail.Location = New System.Drawing.Point(187, 305)
        Me.txtCoEmail.Mandatory = False
        Me.txtCoEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCoEmail.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtCoEmail.Name = "txtCoEmail"
        Me.txtCoEmail.NumericOnly = False
        Me.txtCoEmail.ReplaceApostrophe = True
        Me.txtCoEmail.ReplaceChar = False
        Me.txtCoEmail.ReplacePeriod = False
        Me.txtCoEmail.SelectAllText = False
        Me.txtCoEmail.Size = New System.Drawing.Size(476, 27)
        Me.txtCoEmail.TabIndex = 205
        '
        'txtFax
        '
        Me.txtFax.CharacterOnly = False
        Me.txtFax.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFax.EnterKey = False
        Me.txtFax.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(511, 272)
        Me.txtFax.Mandatory = False
        Me.txtFax.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFax.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.NumericOnly = False
        Me.txtFax.ReplaceApostrophe = True
        Me.txtFax.ReplaceChar = False
        Me.txtFax.ReplacePeriod = False
        Me.txtFax.SelectAllText = False
        Me.txtFax.Size = New System.Drawing.Size(152, 27)
        Me.txtFax.TabIndex = 204
        '
        'txtTelephone
        '
        Me.txtTelephone.CharacterOnly = False
        Me.txtTelephone.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTelephone.EnterKey = False
        Me.txtTelephone.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelephone.Location = New System.Drawing.Point(189, 272)
        Me.txtTelephone.Mandatory = False
        Me.txtTelephone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTelephone.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.NumericOnly = False
        Me.txtTelephone.ReplaceApostrophe = True
        Me.txtTelephone.ReplaceChar = False
        Me.txtTelephone.ReplacePeriod = False
        Me.txtTelephone.SelectAllText = False
        Me.txtTelephone.Size = New System.Drawing.Size(184, 27)
        Me.txtTelephone.TabIndex = 203
        '
        'txtCountry
        '
        Me.txtCountry.CharacterOnly = False
        Me.txtCountry.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCountry.EnterKey = False
        Me.txtCountry.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(188, 239)
        Me.txtCountry.Mandatory = False
        Me.txtCountry.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCountry.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.NumericOnly = False
        Me.txtCountry.ReplaceApostrophe = True
        Me.txtCountry.ReplaceChar = False
        Me.txtCountry.ReplacePeriod = False
        Me.txtCountry.SelectAllText = False
        Me.txtCountry.Size = New System.Drawing.Size(475, 27)
        Me.txtCountry.TabIndex = 202
        '
        'txtZip
        '
        Me.txtZip.CharacterOnly = False
        Me.txtZip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtZip.EnterKey = False
        Me.txtZip.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(511, 205)
        Me.txtZip.Mandatory = False
        Me.txtZip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtZip.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.NumericOnly = False
        Me.txtZip.ReplaceApostrophe = True
        Me.txtZip.ReplaceChar = False
        Me.txtZip.ReplacePeriod = False
        Me.txtZip.SelectAllText = False
        Me.txtZip.Size = New System.Drawing.Size(152, 27)
        Me.txtZip.TabIndex = 201
        '
        'txtState
        '
        Me.txtState.CharacterOnly = False
        Me.txtState.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtState.EnterKey = False
        Me.txtState.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(188, 205)
        Me.txtState.Mandatory = False
        Me.txtState.MandatoryColor = System.Drawing.Color.Empty
        Me.txtState.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtState.Name = "txtState"
        Me.txtState.NumericOnly = False
        Me.txtState.ReplaceApostrophe = True
        Me.txtState.ReplaceChar = False
        Me.txtState.ReplacePeriod = False
        Me.txtState.SelectAllText = False
        Me.txtState.Size = New System.Drawing.Size(185, 27)
        Me.txtState.TabIndex = 200
        '
        'txtAddress2
        '
        Me.txtAddress2.CharacterOnly = False
        Me.txtAddress2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress2.EnterKey = False
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(188, 139)
        Me.txtAddress2.Mandatory = False
        Me.txtAddress2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.NumericOnly = False
        Me.txtAddress2.ReplaceApostrophe = True
        Me.txtAddress2.ReplaceChar = False
        Me.txtAddress2.ReplacePeriod = False
        Me.txtAddress2.SelectAllText = False
        Me.txtAddress2.Size = New System.Drawing.Size(475, 27)
        Me.txtAddress2.TabIndex = 198
        '
        'txtAddress1
        '
        Me.txtAddress1.CharacterOnly = False
        Me.txtAddress1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress1.EnterKey = False
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(188, 106)
        Me.txtAddress1.Mandatory = False
        Me.txtAddress1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.NumericOnly = False
        Me.txtAddress1.ReplaceApostrophe = True
        Me.txtAddress1.ReplaceChar = False
        Me.txtAddress1.ReplacePeriod = False
        Me.txtAddress1.SelectAllText = False
        Me.txtAddress1.Size = New System.Drawing.Size(475, 27)
        Me.txtAddress1.TabIndex = 197
        '
        'txtCity
        '
        Me.txtCity.CharacterOnly = False
        Me.txtCity.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCity.EnterKey = False
        Me.txtCity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(188, 172)
        Me.txtCity.Mandatory = False
        Me.txtCity.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCity.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.NumericOnly = False
        Me.txtCity.ReplaceApostrophe = True
        Me.txtCity.ReplaceChar = False
        Me.txtCity.ReplacePeriod = False
        Me.txtCity.SelectAllText = False
        Me.txtCity.Size = New System.Drawing.Size(475, 27)
        Me.txtCity.TabIndex = 199
        '
        'txtContact
        '
        Me.txtContact.CharacterOnly = False
        Me.txtContact.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtContact.EnterKey = False
        Me.txtContact.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.Location = New System.Drawing.Point(188, 73)
        Me.txtContact.Mandatory = False
        Me.txtContact.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContact.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.NumericOnly = False
        Me.txtContact.ReplaceApostrophe = True
        Me.txtContact.ReplaceChar = False
        Me.txtContact.ReplacePeriod = False
        Me.txtContact.SelectAllText = False
        Me.txtContact.Size = New System.Drawing.Size(475, 27)
        Me.txtContact.TabIndex = 196
        '
        'txtCompany
        '
        Me.txtCompany.CharacterOnly = False
        Me.txtCompany.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCompany.EnterKey = False
        Me.txtCompany.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(188, 41)
        Me.txtCompany.Mandatory = False
        Me.txtCompany.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCompany.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.NumericOnly = False
        Me.txtCompany.ReplaceApostrophe = True
        Me.txtCompany.ReplaceChar = False
        Me.txtCompany.ReplacePeriod = False
        Me.txtCompany.SelectAllText = False
        Me.txtCompany.Size = New System.Drawing.Size(475, 27)
        Me.txtCompany.TabIndex = 195
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(27, 76)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 18)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "Contact:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(444, 275)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 18)
        Me.Label2.TabIndex = 215
        Me.Label2.Text = "Fax:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(27, 242)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 18)
        Me.Label3.TabIndex = 214
        Me.Label3.Text = "Country:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(27, 308)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 18)
        Me.Label14.TabIndex = 213
        Me.Label14.Text = "eMail:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(27, 275)
        Me.Label20.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 18)
        Me.Label20.TabIndex = 212
        Me.Label20.Text = "Telephone:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(27, 109)
        Me.Label25.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 18)
        Me.Label25.TabIndex = 207
        Me.Label25.Text = "Address:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(383, 208)
        Me.Label26.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 18)
        Me.Label26.TabIndex = 211
        Me.Label26.Text = "Postal Code:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(27, 208)
        Me.Label27.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 18)
        Me.Label27.TabIndex = 210
        Me.Label27.Text = "State/Province:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(27, 175)
        Me.Label29.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(47, 18)
        Me.Label29.TabIndex = 209
        Me.Label29.Text = "City:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(27, 142)
        Me.Label30.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 18)
        Me.Label30.TabIndex = 208
        Me.Label30.Text = "Address:"
        '
        'tabGarmentTypes
        '
        Me.tabGarmentTypes.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabGarmentTypes.Appearance.Header.Options.UseFont = True
        Me.tabGarmentTypes.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabGarmentTypes.Appearance.HeaderActive.Options.UseFont = True
        Me.tabGarmentTypes.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabGarmentTypes.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabGarmentTypes.Controls.Add(Me.lstGarmentType)
        Me.tabGarmentTypes.Controls.Add(Me.GroupControl10)
        Me.tabGarmentTypes.Controls.Add(Me.GroupControl3)
        Me.tabGarmentTypes.ImageOptions.Image = CType(resources.GetObject("tabGarmentTypes.ImageOptions.Image"), System.Drawing.Image)
        Me.tabGarmentTypes.Name = "tabGarmentTypes"
        Me.tabGarmentTypes.Size = New System.Drawing.Size(1265, 691)
        Me.tabGarmentTypes.Text = "Garment Types"
        '
        'lstGarmentType
        '
        Me.lstGarmentType.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lstGarmentType.Appearance.Options.UseFont = True
        Me.lstGarmentType.ImageList = Me.imgGarments
        Me.lstGarmentType.Location = New System.Drawing.Point(348, 32)
        Me.lstGarmentType.Name = "lstGarmentType"
        Me.lstGarmentType.Size = New System.Drawing.Size(270, 367)
        Me.lstGarmentType.TabIndex = 351
        '
        'imgGarments
        '
        Me.imgGarments.ImageStream = CType(resources.GetObject("imgGarments.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgGarments.TransparentColor = System.Drawing.Color.Transparent
        Me.imgGarments.Images.SetKeyName(0, "B0.png")
        Me.imgGarments.Images.SetKeyName(1, "B1.png")
        Me.imgGarments.Images.SetKeyName(2, "B2.png")
        Me.imgGarments.Images.SetKeyName(3, "B3.png")
        Me.imgGarments.Images.SetKeyName(4, "B4.png")
        Me.imgGarments.Images.SetKeyName(5, "B5.png")
        Me.imgGarments.Images.SetKeyName(6, "B6.png")
        Me.imgGarments.Images.SetKeyName(7, "B7.png")
        Me.imgGarments.Images.SetKeyName(8, "B8.png")
        Me.imgGarments.Images.SetKeyName(9, "B9.png")
        Me.imgGarments.Images.SetKeyName(10, "B10.png")
        Me.imgGarments.Images.SetKeyName(11, "B11.png")
        '
        'GroupControl10
        '
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.XtraScrollableControl12)
        Me.GroupControl10.Location = New System.Drawing.Point(22, 32)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(307, 75)
        Me.GroupControl10.TabIndex = 350
        Me.GroupControl10.Text = "Body Type"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.optBodyType5)
        Me.XtraScrollableControl12.Controls.Add(Me.optBodyType4)
        Me.XtraScrollableControl12.Controls.Add(Me.optBodyType3)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(303, 48)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'optBodyType5
        '
        Me.optBodyType5.Location = New System.Drawing.Point(195, 16)
        Me.optBodyType5.Name = "optBodyType5"
        Me.optBodyType5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optBodyType5.Properties.Appearance.Options.UseFont = True
        Me.optBodyType5.Properties.Caption = "Children"
        Me.optBodyType5.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType5.Properties.RadioGroupIndex = 4
        Me.optBodyType5.Size = New System.Drawing.Size(90, 22)
        Me.optBodyType5.TabIndex = 292
        Me.optBodyType5.TabStop = False
        Me.optBodyType5.Tag = "5"
        '
        'optBodyType4
        '
        Me.optBodyType4.Location = New System.Drawing.Point(118, 16)
        Me.optBodyType4.Name = "optBodyType4"
        Me.optBodyType4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optBodyType4.Properties.Appearance.Options.UseFont = True
        Me.optBodyType4.Properties.Caption = "Men"
        Me.optBodyType4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType4.Properties.RadioGroupIndex = 4
        Me.optBodyType4.Size = New System.Drawing.Size(58, 22)
        Me.optBodyType4.TabIndex = 291
        Me.optBodyType4.TabStop = False
        Me.optBodyType4.Tag = "4"
        '
        'optBodyType3
        '
        Me.optBodyType3.EditValue = True
        Me.optBodyType3.Location = New System.Drawing.Point(18, 16)
        Me.optBodyType3.Name = "optBodyType3"
        Me.optBodyType3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optBodyType3.Properties.Appearance.Options.UseFont = True
        Me.optBodyType3.Properties.Caption = "Women"
        Me.optBodyType3.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType3.Properties.RadioGroupIndex = 4
        Me.optBodyType3.Size = New System.Drawing.Size(94, 22)
        Me.optBodyType3.TabIndex = 290
        Me.optBodyType3.Tag = "3"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl3.Location = New System.Drawing.Point(22, 127)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(307, 104)
        Me.GroupControl3.TabIndex = 349
        Me.GroupControl3.Text = "Enter Garment Type"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.txtGarmentType)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(303, 77)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'txtGarmentType
        '
        Me.txtGarmentType.CharacterOnly = True
        Me.txtGarmentType.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtGarmentType.EnterKey = False
        Me.txtGarmentType.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtGarmentType.Location = New System.Drawing.Point(18, 28)
        Me.txtGarmentType.Mandatory = False
        Me.txtGarmentType.MandatoryColor = System.Drawing.Color.Empty
        Me.txtGarmentType.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtGarmentType.Name = "txtGarmentType"
        Me.txtGarmentType.NumericOnly = False
        Me.txtGarmentType.ReplaceApostrophe = False
        Me.txtGarmentType.ReplaceChar = True
        Me.txtGarmentType.ReplacePeriod = False
        Me.txtGarmentType.SelectAllText = False
        Me.txtGarmentType.Size = New System.Drawing.Size(267, 24)
        Me.txtGarmentType.TabIndex = 317
        '
        'tabSeasons
        '
        Me.tabSeasons.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabSeasons.Appearance.Header.Options.UseFont = True
        Me.tabSeasons.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSeasons.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSeasons.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabSeasons.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSeasons.Controls.Add(Me.lstSeasons)
        Me.tabSeasons.Controls.Add(Me.GroupControl11)
        Me.tabSeasons.ImageOptions.Image = CType(resources.GetObject("tabSeasons.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSeasons.Name = "tabSeasons"
        Me.tabSeasons.Size = New System.Drawing.Size(1265, 691)
        Me.tabSeasons.Text = "Seasons"
        '
        'lstSeasons
        '
        Me.lstSeasons.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lstSeasons.Appearance.Options.UseFont = True
        Me.lstSeasons.ImageList = Me.imgGarments
        Me.lstSeasons.Location = New System.Drawing.Point(356, 44)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.Size = New System.Drawing.Size(270, 367)
        Me.lstSeasons.TabIndex = 352
        '
        'GroupControl11
        '
        Me.GroupControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl11.Appearance.Options.UseBackColor = True
        Me.GroupControl11.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl11.AppearanceCaption.Options.UseFont = True
        Me.GroupControl11.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl11.Location = New System.Drawing.Point(26, 44)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(297, 109)
        Me.GroupControl11.TabIndex = 318
        Me.GroupControl11.Text = "Enter Season"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.txtSeason)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl13.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(293, 82)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'txtSeason
        '
        Me.txtSeason.CharacterOnly = True
        Me.txtSeason.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSeason.EnterKey = False
        Me.txtSeason.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.txtSeason.Location = New System.Drawing.Point(15, 24)
        Me.txtSeason.Mandatory = False
        Me.txtSeason.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSeason.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.NumericOnly = False
        Me.txtSeason.ReplaceApostrophe = False
        Me.txtSeason.ReplaceChar = True
        Me.txtSeason.ReplacePeriod = False
        Me.txtSeason.SelectAllText = False
        Me.txtSeason.Size = New System.Drawing.Size(259, 25)
        Me.txtSeason.TabIndex = 318
        '
        'tabUpgrade
        '
        Me.tabUpgrade.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabUpgrade.Appearance.Header.Options.UseFont = True
        Me.tabUpgrade.Controls.Add(Me.LabelControl22)
        Me.tabUpgrade.Controls.Add(Me.LabelControl7)
        Me.tabUpgrade.Controls.Add(Me.LabelControl21)
        Me.tabUpgrade.Controls.Add(Me.LabelControl17)
        Me.tabUpgrade.Controls.Add(Me.btnUpgrade)
        Me.tabUpgrade.ImageOptions.Image = CType(resources.GetObject("tabUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpgrade.Name = "tabUpgrade"
        Me.tabUpgrade.Size = New System.Drawing.Size(1265, 691)
        Me.tabUpgrade.Text = "Upgrade Wizard"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl22.Location = New System.Drawing.Point(50, 135)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(574, 18)
        Me.LabelControl22.TabIndex = 184
        Me.LabelControl22.Text = "The Cameo Upgrade Wizard imports data from Cameo v6 and v7 only."
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl7.Location = New System.Drawing.Point(50, 306)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(751, 18)
        Me.LabelControl7.TabIndex = 184
        Me.LabelControl7.Text = "If you do not own a previous version of Cameo, there is no need to run the Upgra" &
    "de Wizard."
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl21.Location = New System.Drawing.Point(50, 247)
        Me.LabelControl21.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(769, 31)
        Me.LabelControl21.TabIndex = 183
        Me.LabelControl21.Text = "To close this program and run the Upgrade Wizard, click on the Launch Upgrade Wiz" &
    "ard button above."
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl17.Location = New System.Drawing.Point(50, 173)
        Me.LabelControl17.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(742, 53)
        Me.LabelControl17.TabIndex = 183
        Me.LabelControl17.Text = "If you wish to import data from a previous version, Cameo must close before the U" &
    "pgrade Wizard can be launched."
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpgrade.Appearance.Options.UseFont = True
        Me.btnUpgrade.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnUpgrade.ImageOptions.Image = CType(resources.GetObject("btnUpgrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpgrade.Location = New System.Drawing.Point(50, 53)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(308, 54)
        Me.btnUpgrade.TabIndex = 0
        Me.btnUpgrade.Text = "Launch Upgrade Wizard"
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDownload, Me.btnSave, Me.btnHelp, Me.BarStaticItem1, Me.btnDone, Me.btnDelete})
        Me.barTools.MaxItemId = 26
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarStaticItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDownload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "System Tools"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.BarStaticItem1.Id = 23
        Me.BarStaticItem1.ImageOptions.Image = CType(resources.GetObject("BarStaticItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 11
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "btnSave"
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 25
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        '
        'btnDownload
        '
        Me.btnDownload.Caption = "Download"
        Me.btnDownload.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDownload.Id = 7
        Me.btnDownload.ImageOptions.Image = CType(resources.GetObject("btnDownload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDownload.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Tag = "btnDownload"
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
        Me.btnHelp.Tag = "tbHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 24
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(1267, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 786)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1267, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 737)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1267, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 737)
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(0, 49)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1267, 2)
        Me.lblSepHorz.TabIndex = 189
        '
        'frmSettings
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1267, 786)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.lblSepHorz)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Tools"
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.cboTableBodyFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTableBodyColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTableBodyFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.cboStepLabelFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStepLabelFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStepLabelColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.cboSectionTitleFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSectionTitleFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSectionTitleColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl13.PerformLayout()
        CType(Me.chkSectionDividers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSectionDividerColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSectionDividerFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSectionDivider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.GroupControl16.PerformLayout()
        CType(Me.cboBodyFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBodyColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBodyFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.cmbLanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.optBodyType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.chkOptionalData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTouchMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.cmbSkin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAlerts.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkMeasurements.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintPDF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintMarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUpdates.ResumeLayout(False)
        Me.tabUpdates.PerformLayout()
        Me.tabCompany.ResumeLayout(False)
        Me.tabCompany.PerformLayout()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGarmentTypes.ResumeLayout(False)
        CType(Me.lstGarmentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.optBodyType5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        Me.tabSeasons.ResumeLayout(False)
        CType(Me.lstSeasons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout()
        Me.tabUpgrade.ResumeLayout(False)
        Me.tabUpgrade.PerformLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
