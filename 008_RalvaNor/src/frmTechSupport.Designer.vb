<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTechSupport
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmTechSupport))
        btnPaste = New DevExpress.XtraEditors.SimpleButton()
        txtComments = New FocusedTextBox.FocusedTextBox()
        Label9 = New Label()
        Label8 = New Label()
        Label1 = New Label()
        txtEmail = New FocusedTextBox.FocusedTextBox()
        txtVersion = New FocusedTextBox.FocusedTextBox()
        txtTelephone = New FocusedTextBox.FocusedTextBox()
        txtWindowsVersion = New FocusedTextBox.FocusedTextBox()
        txtModule = New FocusedTextBox.FocusedTextBox()
        txtErrors = New FocusedTextBox.FocusedTextBox()
        txtLicenseID = New FocusedTextBox.FocusedTextBox()
        txtLastUpdate = New FocusedTextBox.FocusedTextBox()
        txtName = New FocusedTextBox.FocusedTextBox()
        Label13 = New Label()
        Label12 = New Label()
        Label11 = New Label()
        Label7 = New Label()
        Label6 = New Label()
        Label2 = New Label()
        Label3 = New Label()
        Label5 = New Label()
        Label4 = New Label()
        barTools = New DevExpress.XtraBars.BarManager(components)
        Bar1 = New DevExpress.XtraBars.Bar()
        lblScreen = New DevExpress.XtraBars.BarStaticItem()
        btnLog = New DevExpress.XtraBars.BarButtonItem()
        btnSend = New DevExpress.XtraBars.BarButtonItem()
        btnHelp = New DevExpress.XtraBars.BarButtonItem()
        btnDone = New DevExpress.XtraBars.BarButtonItem()
        barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        btnExport = New DevExpress.XtraBars.BarButtonItem()
        RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(barTools, ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemCalcEdit1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' btnPaste
        ' 
        btnPaste.Appearance.BackColor = Color.Transparent
        btnPaste.Appearance.Font = New Font("Verdana", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnPaste.Appearance.Options.UseBackColor = True
        btnPaste.Appearance.Options.UseFont = True
        btnPaste.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        btnPaste.ImageOptions.Image = CType(resources.GetObject("btnPaste.ImageOptions.Image"), Image)
        btnPaste.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        btnPaste.Location = New Point(427, 342)
        btnPaste.Name = "btnPaste"
        btnPaste.Size = New Size(65, 69)
        btnPaste.TabIndex = 321
        btnPaste.Text = "Paste"
        ' 
        ' txtComments
        ' 
        txtComments.CharacterOnly = False
        txtComments.EnterFocusColor = Color.LemonChiffon
        txtComments.EnterKey = False
        txtComments.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtComments.Location = New Point(56, 490)
        txtComments.Mandatory = False
        txtComments.MandatoryColor = Color.Empty
        txtComments.Margin = New Padding(4, 3, 4, 3)
        txtComments.Multiline = True
        txtComments.Name = "txtComments"
        txtComments.NumericOnly = False
        txtComments.ReplaceApostrophe = False
        txtComments.ReplaceChar = False
        txtComments.ReplacePeriod = False
        txtComments.ScrollBars = ScrollBars.Vertical
        txtComments.SelectAllText = False
        txtComments.Size = New Size(355, 79)
        txtComments.TabIndex = 124
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.Black
        Label9.Location = New Point(52, 465)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(90, 17)
        Label9.TabIndex = 142
        Label9.Text = "Comments:"
        ' 
        ' Label8
        ' 
        Label8.BackColor = Color.Gainsboro
        Label8.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label8.Location = New Point(63, 441)
        Label8.Name = "Label8"
        Label8.Size = New Size(320, 2)
        Label8.TabIndex = 141
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Gainsboro
        Label1.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(63, 299)
        Label1.Name = "Label1"
        Label1.Size = New Size(320, 2)
        Label1.TabIndex = 140
        ' 
        ' txtEmail
        ' 
        txtEmail.CharacterOnly = False
        txtEmail.EnterFocusColor = Color.LemonChiffon
        txtEmail.EnterKey = False
        txtEmail.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtEmail.Location = New Point(183, 125)
        txtEmail.Mandatory = False
        txtEmail.MandatoryColor = Color.Empty
        txtEmail.Margin = New Padding(4, 3, 4, 3)
        txtEmail.Name = "txtEmail"
        txtEmail.NumericOnly = False
        txtEmail.ReplaceApostrophe = False
        txtEmail.ReplaceChar = False
        txtEmail.ReplacePeriod = False
        txtEmail.SelectAllText = False
        txtEmail.Size = New Size(228, 24)
        txtEmail.TabIndex = 117
        txtEmail.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtVersion
        ' 
        txtVersion.BackColor = Color.GhostWhite
        txtVersion.CharacterOnly = False
        txtVersion.EnterFocusColor = Color.LemonChiffon
        txtVersion.EnterKey = False
        txtVersion.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtVersion.Location = New Point(183, 179)
        txtVersion.Mandatory = False
        txtVersion.MandatoryColor = Color.Empty
        txtVersion.Margin = New Padding(4, 3, 4, 3)
        txtVersion.Name = "txtVersion"
        txtVersion.NumericOnly = False
        txtVersion.ReadOnly = True
        txtVersion.ReplaceApostrophe = False
        txtVersion.ReplaceChar = False
        txtVersion.ReplacePeriod = False
        txtVersion.SelectAllText = False
        txtVersion.Size = New Size(228, 24)
        txtVersion.TabIndex = 120
        txtVersion.Text = "Version 8"
        txtVersion.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtTelephone
        ' 
        txtTelephone.CharacterOnly = False
        txtTelephone.EnterFocusColor = Color.LemonChiffon
        txtTelephone.EnterKey = False
        txtTelephone.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtTelephone.Location = New Point(183, 98)
        txtTelephone.Mandatory = False
        txtTelephone.MandatoryColor = Color.Empty
        txtTelephone.Margin = New Padding(4, 3, 4, 3)
        txtTelephone.Name = "txtTelephone"
        txtTelephone.NumericOnly = False
        txtTelephone.ReplaceApostrophe = False
        txtTelephone.ReplaceChar = False
        txtTelephone.ReplacePeriod = False
        txtTelephone.SelectAllText = False
        txtTelephone.Size = New Size(228, 24)
        txtTelephone.TabIndex = 116
        txtTelephone.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtWindowsVersion
        ' 
        txtWindowsVersion.BackColor = Color.GhostWhite
        txtWindowsVersion.CharacterOnly = False
        txtWindowsVersion.EnterFocusColor = Color.LemonChiffon
        txtWindowsVersion.EnterKey = False
        txtWindowsVersion.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtWindowsVersion.Location = New Point(183, 233)
        txtWindowsVersion.Mandatory = False
        txtWindowsVersion.MandatoryColor = Color.Empty
        txtWindowsVersion.Margin = New Padding(4, 3, 4, 3)
        txtWindowsVersion.Name = "txtWindowsVersion"
        txtWindowsVersion.NumericOnly = False
        txtWindowsVersion.ReadOnly = True
        txtWindowsVersion.ReplaceApostrophe = False
        txtWindowsVersion.ReplaceChar = False
        txtWindowsVersion.ReplacePeriod = False
        txtWindowsVersion.SelectAllText = False
        txtWindowsVersion.Size = New Size(228, 24)
        txtWindowsVersion.TabIndex = 119
        txtWindowsVersion.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtModule
        ' 
        txtModule.CharacterOnly = False
        txtModule.EnterFocusColor = Color.LemonChiffon
        txtModule.EnterKey = False
        txtModule.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtModule.Location = New Point(183, 259)
        txtModule.Mandatory = False
        txtModule.MandatoryColor = Color.Empty
        txtModule.Margin = New Padding(4, 3, 4, 3)
        txtModule.Name = "txtModule"
        txtModule.NumericOnly = False
        txtModule.ReplaceApostrophe = False
        txtModule.ReplaceChar = False
        txtModule.ReplacePeriod = False
        txtModule.SelectAllText = False
        txtModule.Size = New Size(228, 24)
        txtModule.TabIndex = 122
        txtModule.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtErrors
        ' 
        txtErrors.CharacterOnly = False
        txtErrors.EnterFocusColor = Color.LemonChiffon
        txtErrors.EnterKey = False
        txtErrors.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtErrors.Location = New Point(54, 342)
        txtErrors.Mandatory = False
        txtErrors.MandatoryColor = Color.Empty
        txtErrors.Margin = New Padding(4, 3, 4, 3)
        txtErrors.Multiline = True
        txtErrors.Name = "txtErrors"
        txtErrors.NumericOnly = False
        txtErrors.ReplaceApostrophe = False
        txtErrors.ReplaceChar = False
        txtErrors.ReplacePeriod = False
        txtErrors.ScrollBars = ScrollBars.Vertical
        txtErrors.SelectAllText = False
        txtErrors.Size = New Size(357, 79)
        txtErrors.TabIndex = 123
        ' 
        ' txtLicenseID
        ' 
        txtLicenseID.BackColor = Color.GhostWhite
        txtLicenseID.CharacterOnly = False
        txtLicenseID.EnterFocusColor = Color.LemonChiffon
        txtLicenseID.EnterKey = False
        txtLicenseID.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtLicenseID.Location = New Point(183, 152)
        txtLicenseID.Mandatory = False
        txtLicenseID.MandatoryColor = Color.Empty
        txtLicenseID.Margin = New Padding(4, 3, 4, 3)
        txtLicenseID.Name = "txtLicenseID"
        txtLicenseID.NumericOnly = False
        txtLicenseID.ReadOnly = True
        txtLicenseID.ReplaceApostrophe = False
        txtLicenseID.ReplaceChar = False
        txtLicenseID.ReplacePeriod = False
        txtLicenseID.SelectAllText = False
        txtLicenseID.Size = New Size(228, 24)
        txtLicenseID.TabIndex = 118
        txtLicenseID.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtLastUpdate
        ' 
        txtLastUpdate.BackColor = Color.GhostWhite
        txtLastUpdate.CharacterOnly = False
        txtLastUpdate.EnterFocusColor = Color.LemonChiffon
        txtLastUpdate.EnterKey = False
        txtLastUpdate.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtLastUpdate.Location = New Point(183, 206)
        txtLastUpdate.Mandatory = False
        txtLastUpdate.MandatoryColor = Color.Empty
        txtLastUpdate.Margin = New Padding(4, 3, 4, 3)
        txtLastUpdate.Name = "txtLastUpdate"
        txtLastUpdate.NumericOnly = False
        txtLastUpdate.ReadOnly = True
        txtLastUpdate.ReplaceApostrophe = False
        txtLastUpdate.ReplaceChar = True
        txtLastUpdate.ReplacePeriod = False
        txtLastUpdate.SelectAllText = False
        txtLastUpdate.Size = New Size(228, 24)
        txtLastUpdate.TabIndex = 121
        txtLastUpdate.TextAlign = HorizontalAlignment.Center
        ' 
        ' txtName
        ' 
        txtName.BackColor = Color.GhostWhite
        txtName.CharacterOnly = False
        txtName.EnterFocusColor = Color.LemonChiffon
        txtName.EnterKey = False
        txtName.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtName.Location = New Point(183, 72)
        txtName.Mandatory = False
        txtName.MandatoryColor = Color.Empty
        txtName.Margin = New Padding(4, 3, 4, 3)
        txtName.Name = "txtName"
        txtName.NumericOnly = False
        txtName.ReplaceApostrophe = False
        txtName.ReplaceChar = False
        txtName.ReplacePeriod = False
        txtName.SelectAllText = False
        txtName.Size = New Size(228, 24)
        txtName.TabIndex = 115
        txtName.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label13.ForeColor = Color.Black
        Label13.Location = New Point(35, 209)
        Label13.Margin = New Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New Size(99, 17)
        Label13.TabIndex = 139
        Label13.Text = "Last Update:"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label12.ForeColor = Color.Black
        Label12.Location = New Point(35, 182)
        Label12.Margin = New Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New Size(119, 17)
        Label12.TabIndex = 138
        Label12.Text = "Cameo Version:"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label11.ForeColor = Color.Black
        Label11.Location = New Point(35, 236)
        Label11.Margin = New Padding(4, 0, 4, 0)
        Label11.Name = "Label11"
        Label11.Size = New Size(135, 17)
        Label11.TabIndex = 137
        Label11.Text = "Windows Version:"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label7.ForeColor = Color.Black
        Label7.Location = New Point(35, 128)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(50, 17)
        Label7.TabIndex = 136
        Label7.Text = "Email:"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.Black
        Label6.Location = New Point(35, 101)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(84, 17)
        Label6.TabIndex = 135
        Label6.Text = "Telephone:"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(35, 75)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(126, 17)
        Label2.TabIndex = 131
        Label2.Text = "Registered User:"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.Black
        Label3.Location = New Point(52, 314)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(123, 17)
        Label3.TabIndex = 132
        Label3.Text = "Error Messages:"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.Black
        Label5.Location = New Point(35, 155)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(99, 17)
        Label5.TabIndex = 134
        Label5.Text = "Product Key:"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Verdana", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.Black
        Label4.Location = New Point(36, 262)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(116, 17)
        Label4.TabIndex = 133
        Label4.Text = "Cameo Module:"
        ' 
        ' barTools
        ' 
        barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Bar1})
        barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        barTools.DockControls.Add(barDockControlTop)
        barTools.DockControls.Add(barDockControlBottom)
        barTools.DockControls.Add(barDockControlLeft)
        barTools.DockControls.Add(barDockControlRight)
        barTools.Form = Me
        barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {btnDone, btnSend, lblScreen, btnLog, btnExport, btnHelp})
        barTools.MaxItemId = 20
        barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {RepositoryItemCalcEdit1})
        ' 
        ' Bar1
        ' 
        Bar1.BarName = "barTools"
        Bar1.DockCol = 0
        Bar1.DockRow = 0
        Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnLog, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnSend, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Bar1.OptionsBar.AllowQuickCustomization = False
        Bar1.OptionsBar.DisableClose = True
        Bar1.OptionsBar.DisableCustomization = True
        Bar1.OptionsBar.DrawBorder = False
        Bar1.OptionsBar.DrawDragBorder = False
        Bar1.OptionsBar.UseWholeRow = True
        Bar1.Text = "Tools"
        ' 
        ' lblScreen
        ' 
        lblScreen.Caption = "Support"
        lblScreen.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        lblScreen.Id = 16
        lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), Image)
        lblScreen.ItemAppearance.Normal.Font = New Font("Verdana", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblScreen.ItemAppearance.Normal.Options.UseFont = True
        lblScreen.Name = "lblScreen"
        lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ' 
        ' btnLog
        ' 
        btnLog.Caption = "Log"
        btnLog.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnLog.Id = 17
        btnLog.ImageOptions.Image = CType(resources.GetObject("btnLog.ImageOptions.Image"), Image)
        btnLog.ItemAppearance.Normal.Font = New Font("Verdana", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnLog.ItemAppearance.Normal.Options.UseFont = True
        btnLog.Name = "btnLog"
        ' 
        ' btnSend
        ' 
        btnSend.Caption = "Send"
        btnSend.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnSend.Id = 13
        btnSend.ImageOptions.Image = CType(resources.GetObject("btnSend.ImageOptions.Image"), Image)
        btnSend.ItemAppearance.Normal.Font = New Font("Verdana", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnSend.ItemAppearance.Normal.Options.UseFont = True
        btnSend.Name = "btnSend"
        btnSend.Tag = ""
        ' 
        ' btnHelp
        ' 
        btnHelp.Caption = "Help"
        btnHelp.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnHelp.Id = 19
        btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), Image)
        btnHelp.ItemAppearance.Normal.Font = New Font("Verdana", 12F)
        btnHelp.ItemAppearance.Normal.Options.UseFont = True
        btnHelp.Name = "btnHelp"
        ' 
        ' btnDone
        ' 
        btnDone.Caption = "Done"
        btnDone.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnDone.Id = 2
        btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), Image)
        btnDone.ItemAppearance.Normal.Font = New Font("Verdana", 12F)
        btnDone.ItemAppearance.Normal.Options.UseFont = True
        btnDone.Name = "btnDone"
        btnDone.Tag = ""
        ' 
        ' barDockControlTop
        ' 
        barDockControlTop.CausesValidation = False
        barDockControlTop.Dock = DockStyle.Top
        barDockControlTop.Location = New Point(0, 0)
        barDockControlTop.Manager = barTools
        barDockControlTop.Size = New Size(511, 49)
        ' 
        ' barDockControlBottom
        ' 
        barDockControlBottom.CausesValidation = False
        barDockControlBottom.Dock = DockStyle.Bottom
        barDockControlBottom.Location = New Point(0, 623)
        barDockControlBottom.Manager = barTools
        barDockControlBottom.Size = New Size(511, 0)
        ' 
        ' barDockControlLeft
        ' 
        barDockControlLeft.CausesValidation = False
        barDockControlLeft.Dock = DockStyle.Left
        barDockControlLeft.Location = New Point(0, 49)
        barDockControlLeft.Manager = barTools
        barDockControlLeft.Size = New Size(0, 574)
        ' 
        ' barDockControlRight
        ' 
        barDockControlRight.CausesValidation = False
        barDockControlRight.Dock = DockStyle.Right
        barDockControlRight.Location = New Point(511, 49)
        barDockControlRight.Manager = barTools
        barDockControlRight.Size = New Size(0, 574)
        ' 
        ' btnExport
        ' 
        btnExport.Caption = "Export"
        btnExport.CategoryGuid = New Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        btnExport.Id = 18
        btnExport.ImageOptions.Image = CType(resources.GetObject("btnExport.ImageOptions.Image"), Image)
        btnExport.ItemAppearance.Normal.Font = New Font("Verdana", 12F)
        btnExport.ItemAppearance.Normal.Options.UseFont = True
        btnExport.Name = "btnExport"
        ' 
        ' RepositoryItemCalcEdit1
        ' 
        RepositoryItemCalcEdit1.AutoHeight = False
        RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        ' 
        ' frmTechSupport
        ' 
        Appearance.BackColor = Color.White
        Appearance.Options.UseBackColor = True
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(511, 623)
        ControlBox = False
        Controls.Add(btnPaste)
        Controls.Add(txtComments)
        Controls.Add(Label9)
        Controls.Add(Label8)
        Controls.Add(Label1)
        Controls.Add(txtEmail)
        Controls.Add(txtVersion)
        Controls.Add(txtName)
        Controls.Add(txtTelephone)
        Controls.Add(Label4)
        Controls.Add(txtWindowsVersion)
        Controls.Add(Label5)
        Controls.Add(txtModule)
        Controls.Add(Label3)
        Controls.Add(txtErrors)
        Controls.Add(Label2)
        Controls.Add(txtLicenseID)
        Controls.Add(Label6)
        Controls.Add(txtLastUpdate)
        Controls.Add(Label7)
        Controls.Add(Label11)
        Controls.Add(Label13)
        Controls.Add(Label12)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Name = "frmTechSupport"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Technical Support Report"
        CType(barTools, ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCalcEdit1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents txtComments As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtVersion As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtTelephone As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtWindowsVersion As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtModule As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtErrors As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtLicenseID As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtLastUpdate As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents btnLog As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
End Class
