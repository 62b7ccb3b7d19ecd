<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollections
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollections))
        Me.imgStyles = New System.Windows.Forms.ImageList(Me.components)
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Toolbar = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "Color1.png")
        Me.imgStyles.Images.SetKeyName(1, "Color2.png")
        Me.imgStyles.Images.SetKeyName(2, "Color3.png")
        Me.imgStyles.Images.SetKeyName(3, "Color4.png")
        Me.imgStyles.Images.SetKeyName(4, "Color5.png")
        Me.imgStyles.Images.SetKeyName(5, "Color6.png")
        Me.imgStyles.Images.SetKeyName(6, "Color7.png")
        Me.imgStyles.Images.SetKeyName(7, "Color8.png")
        Me.imgStyles.Images.SetKeyName(8, "Color9.png")
        Me.imgStyles.Images.SetKeyName(9, "Color10.png")
        Me.imgStyles.Images.SetKeyName(10, "Color11.png")
        Me.imgStyles.Images.SetKeyName(11, "Color12.png")
        Me.imgStyles.Images.SetKeyName(12, "Color13.png")
        Me.imgStyles.Images.SetKeyName(13, "Color14.png")
        Me.imgStyles.Images.SetKeyName(14, "Color15.png")
        Me.imgStyles.Images.SetKeyName(15, "Color16.png")
        Me.imgStyles.Images.SetKeyName(16, "Color17.png")
        Me.imgStyles.Images.SetKeyName(17, "Color18.png")
        Me.imgStyles.Images.SetKeyName(18, "Color19.png")
        Me.imgStyles.Images.SetKeyName(19, "Color20.png")
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Toolbar})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnHome, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 18
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Toolbar
        '
        Me.Toolbar.BarName = "barTools"
        Me.Toolbar.DockCol = 0
        Me.Toolbar.DockRow = 0
        Me.Toolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Toolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHome, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Toolbar.OptionsBar.AllowCollapse = True
        Me.Toolbar.OptionsBar.AllowDelete = True
        Me.Toolbar.OptionsBar.AllowQuickCustomization = False
        Me.Toolbar.OptionsBar.DisableClose = True
        Me.Toolbar.OptionsBar.DisableCustomization = True
        Me.Toolbar.OptionsBar.DrawBorder = False
        Me.Toolbar.OptionsBar.DrawDragBorder = False
        Me.Toolbar.OptionsBar.UseWholeRow = True
        Me.Toolbar.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Collections"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.lblScreen.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHome.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHome.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1022, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 794)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1022, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 745)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1022, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 745)
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Disabled.Options.UseFont = True
        Me.btnDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDone.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'webCatalog
        '
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.IsWebBrowserContextMenuEnabled = False
        Me.webCatalog.Location = New System.Drawing.Point(0, 49)
        Me.webCatalog.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webCatalog.Name = "webCatalog"
        Me.webCatalog.Size = New System.Drawing.Size(1022, 745)
        Me.webCatalog.TabIndex = 1
        '
        'frmCollections
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1022, 794)
        Me.ControlBox = False
        Me.Controls.Add(Me.webCatalog)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmCollections.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCollections"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Collections"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Toolbar As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents webCatalog As System.Windows.Forms.WebBrowser

End Class
