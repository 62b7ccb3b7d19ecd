Partial Class frmYardage
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYardage))
        Me.barToolbars = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintMarks = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSetup = New DevExpress.XtraBars.BarSubItem()
        Me.btnChange = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConstraints = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuEdit = New DevExpress.XtraBars.BarSubItem()
        Me.btnUndo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSizeSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStyleSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnClientSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReverseSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnCalculate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectStripe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowStripes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnClearStripe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExplode = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowConstraints = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOverride = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGuides = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowGuides = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteGuides = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLayoutText = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOI = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMirror = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScaleUp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScaleDown = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTiltPlus = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTiltMinus = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLeft = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRight = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDown = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMarry = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnmarry = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuZooms = New DevExpress.XtraBars.BarSubItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWindow = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomSelected = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomIn = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomOut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.sbStyleNum = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbPattern = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCurrLengthIns = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCurrWidth = New DevExpress.XtraBars.BarStaticItem()
        Me.lblSpreadType = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCmd = New DevExpress.XtraBars.BarStaticItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.btnSpace = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelect = New DevExpress.XtraBars.BarCheckItem()
        Me.btnEscape = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.btnSnapMid2Pts = New DevExpress.XtraBars.BarButtonItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CADPatterns = New CADEngine.NET.CADControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chkRotate = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tvPatterns = New System.Windows.Forms.TreeView()
        Me.imgPatterns = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.barToolbars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkRotate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'barToolbars
        '
        Me.barToolbars.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar4, Me.Bar1, Me.Bar3, Me.Bar5})
        Me.barToolbars.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")), New DevExpress.XtraBars.BarManagerCategory("Edit", New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")), New DevExpress.XtraBars.BarManagerCategory("Zooms", New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")), New DevExpress.XtraBars.BarManagerCategory("Help", New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")), New DevExpress.XtraBars.BarManagerCategory("StatusBar", New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")), New DevExpress.XtraBars.BarManagerCategory("Setup", New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")), New DevExpress.XtraBars.BarManagerCategory("Layout", New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3"))})
        Me.barToolbars.Controller = Me.BarAndDockingController1
        Me.barToolbars.DockControls.Add(Me.barDockControlTop)
        Me.barToolbars.DockControls.Add(Me.barDockControlBottom)
        Me.barToolbars.DockControls.Add(Me.barDockControlLeft)
        Me.barToolbars.DockControls.Add(Me.barDockControlRight)
        Me.barToolbars.Form = Me
        Me.barToolbars.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuEdit, Me.mnuTools, Me.mnuZooms, Me.mnuHelp, Me.btnSave, Me.btnDone, Me.btnUndo, Me.btnSelectAll, Me.btnCopy, Me.btnFlipH, Me.btnFlipV, Me.btnRotate, Me.btnScaleUp, Me.btnZoomAll, Me.btnZoomWindow, Me.btnZoomSelected, Me.btnCalculate, Me.btnHelp, Me.btnUnits, Me.sbStyleNum, Me.lblCurrLengthIns, Me.lblCurrWidth, Me.lblSpreadType, Me.mnuSetup, Me.btnConstraints, Me.btnShowStripes, Me.btnTiltPlus, Me.btnTiltMinus, Me.BarSubItem1, Me.btnShowConstraints, Me.btnOI, Me.btnMirror, Me.btnSizeSelect, Me.btnReverseSelect, Me.btnChange, Me.lblCmd, Me.sbPattern, Me.BarStaticItem1, Me.btnBack, Me.btnSelectStripe, Me.btnClearStripe, Me.btnLeft, Me.btnRight, Me.btnUp, Me.btnDown, Me.btnPrint, Me.btnPrintMarks, Me.btnSaveAs, Me.btnZoomIn, Me.btnZoomOut, Me.btnLayoutText, Me.btnGroup, Me.btnUngroup, Me.btnScaleDown, Me.btnDelete, Me.btnGuides, Me.btnShowGuides, Me.btnDeleteGuides, Me.btnMarry, Me.btnUnmarry, Me.btnStyleSelect, Me.btnClientSelect, Me.btnOverride, Me.btnSpace, Me.btnEscape, Me.btnEnter, Me.btnSelect, Me.btnPan, Me.btnExplode})
        Me.barToolbars.MainMenu = Me.Bar2
        Me.barToolbars.MaxItemId = 210
        Me.barToolbars.StatusBar = Me.Bar4
        CType(Me.barToolbars, DevExpress.XtraEditors.Container.ComponentEditorContainer).ToolTipController = Me.ToolTipController1
        '
        'Bar2
        '
        Me.Bar2.BarAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Bar2.BarAppearance.Hovered.Options.UseFont = True
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Bar2.BarAppearance.Pressed.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuFile, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuSetup, "", True, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuEdit, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.BarSubItem1, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuTools, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuZooms, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.mnuHelp, "", False, False, True, 0)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = "File"
        Me.mnuFile.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.mnuFile.Id = 0
        Me.mnuFile.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuFile.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuFile.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuFile.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnBack, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveAs), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintMarks), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone, True)})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnBack.Id = 170
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSave.Hint = "Save"
        Me.btnSave.Id = 15
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Caption = "Export to DXF"
        Me.btnSaveAs.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSaveAs.Id = 181
        Me.btnSaveAs.ImageOptions.Image = CType(resources.GetObject("btnSaveAs.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveAs.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSaveAs.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveAs.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSaveAs.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrint.Id = 179
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnPrintMarks
        '
        Me.btnPrintMarks.Caption = "Print Registration Marks - ON"
        Me.btnPrintMarks.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrintMarks.Id = 180
        Me.btnPrintMarks.ImageOptions.Image = CType(resources.GetObject("btnPrintMarks.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintMarks.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintMarks.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintMarks.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrintMarks.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrintMarks.Name = "btnPrintMarks"
        Me.btnPrintMarks.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnDone.Id = 21
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'mnuSetup
        '
        Me.mnuSetup.Caption = "Set Up"
        Me.mnuSetup.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.mnuSetup.Id = 142
        Me.mnuSetup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSetup.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSetup.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSetup.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuSetup.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnChange), New DevExpress.XtraBars.LinkPersistInfo(Me.btnConstraints)})
        Me.mnuSetup.Name = "mnuSetup"
        Me.mnuSetup.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnChange
        '
        Me.btnChange.Caption = "Change Layout Setup"
        Me.btnChange.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.btnChange.Hint = "Change Layout Setup"
        Me.btnChange.Id = 166
        Me.btnChange.ImageOptions.Image = CType(resources.GetObject("btnChange.ImageOptions.Image"), System.Drawing.Image)
        Me.btnChange.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnChange.ItemAppearance.Normal.Options.UseFont = True
        Me.btnChange.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnChange.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnChange.Name = "btnChange"
        Me.btnChange.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnConstraints
        '
        Me.btnConstraints.Caption = "Pattern Constraints Setup"
        Me.btnConstraints.CategoryGuid = New System.Guid("8caa86ee-e23a-466e-a05f-dc925ca550b2")
        Me.btnConstraints.Hint = "Constraints Setup"
        Me.btnConstraints.Id = 146
        Me.btnConstraints.ImageOptions.Image = CType(resources.GetObject("btnConstraints.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConstraints.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnConstraints.ItemAppearance.Normal.Options.UseFont = True
        Me.btnConstraints.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnConstraints.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnConstraints.Name = "btnConstraints"
        Me.btnConstraints.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'mnuEdit
        '
        Me.mnuEdit.Caption = "Edit"
        Me.mnuEdit.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.mnuEdit.Id = 1
        Me.mnuEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuEdit.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuEdit.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSizeSelect, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStyleSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClientSelect), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReverseSelect, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnUndo
        '
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnUndo.Hint = "Undo"
        Me.btnUndo.Id = 22
        Me.btnUndo.ImageOptions.Image = CType(resources.GetObject("btnUndo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUndo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUndo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUndo.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUndo.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.ShortcutKeyDisplayString = "Ctrl Z"
        Me.btnUndo.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete Pattern"
        Me.btnDelete.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnDelete.Enabled = False
        Me.btnDelete.Id = 190
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectAll.Id = 23
        Me.btnSelectAll.ImageOptions.Image = CType(resources.GetObject("btnSelectAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.ShortcutKeyDisplayString = "SA"
        Me.btnSelectAll.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSizeSelect
        '
        Me.btnSizeSelect.Caption = "Select All by Size"
        Me.btnSizeSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSizeSelect.Id = 164
        Me.btnSizeSelect.ImageOptions.Image = CType(resources.GetObject("btnSizeSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSizeSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSizeSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSizeSelect.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSizeSelect.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSizeSelect.Name = "btnSizeSelect"
        Me.btnSizeSelect.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnStyleSelect
        '
        Me.btnStyleSelect.Caption = "Select All by Style"
        Me.btnStyleSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnStyleSelect.Id = 197
        Me.btnStyleSelect.ImageOptions.Image = CType(resources.GetObject("btnStyleSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStyleSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnStyleSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStyleSelect.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnStyleSelect.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnStyleSelect.Name = "btnStyleSelect"
        Me.btnStyleSelect.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnStyleSelect.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnClientSelect
        '
        Me.btnClientSelect.Caption = "Select All by Client"
        Me.btnClientSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnClientSelect.Id = 198
        Me.btnClientSelect.ImageOptions.Image = CType(resources.GetObject("btnClientSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClientSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClientSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnClientSelect.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClientSelect.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnClientSelect.Name = "btnClientSelect"
        Me.btnClientSelect.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnClientSelect.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnReverseSelect
        '
        Me.btnReverseSelect.Caption = "Reverse Selection"
        Me.btnReverseSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnReverseSelect.Id = 165
        Me.btnReverseSelect.ImageOptions.Image = CType(resources.GetObject("btnReverseSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReverseSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnReverseSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReverseSelect.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnReverseSelect.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnReverseSelect.Name = "btnReverseSelect"
        Me.btnReverseSelect.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Layout"
        Me.BarSubItem1.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.BarSubItem1.Id = 151
        Me.BarSubItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarSubItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarSubItem1.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarSubItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalculate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectStripe, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowStripes), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClearStripe), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowConstraints, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOverride), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGuides, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowGuides), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteGuides), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLayoutText, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExplode), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOI, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.BarSubItem1.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnCalculate
        '
        Me.btnCalculate.Caption = "Calculate"
        Me.btnCalculate.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnCalculate.Enabled = False
        Me.btnCalculate.Hint = "Calculator"
        Me.btnCalculate.Id = 85
        Me.btnCalculate.ImageOptions.Image = CType(resources.GetObject("btnCalculate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalculate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalculate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalculate.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalculate.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSelectStripe
        '
        Me.btnSelectStripe.Caption = "Select Stripe/Plaid"
        Me.btnSelectStripe.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnSelectStripe.Hint = "Select Stripe/Plaid"
        Me.btnSelectStripe.Id = 171
        Me.btnSelectStripe.ImageOptions.Image = CType(resources.GetObject("btnSelectStripe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectStripe.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectStripe.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectStripe.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectStripe.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSelectStripe.Name = "btnSelectStripe"
        Me.btnSelectStripe.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnShowStripes
        '
        Me.btnShowStripes.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.btnShowStripes.Caption = "Show Stripe/Plaid"
        Me.btnShowStripes.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnShowStripes.Enabled = False
        Me.btnShowStripes.Hint = "Show/Hide Stripe/Plaid"
        Me.btnShowStripes.Id = 147
        Me.btnShowStripes.ImageOptions.Image = CType(resources.GetObject("btnShowStripes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowStripes.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowStripes.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowStripes.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowStripes.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnShowStripes.Name = "btnShowStripes"
        Me.btnShowStripes.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnClearStripe
        '
        Me.btnClearStripe.Caption = "Clear Stripe/Plaid"
        Me.btnClearStripe.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnClearStripe.Enabled = False
        Me.btnClearStripe.Id = 172
        Me.btnClearStripe.ImageOptions.Image = CType(resources.GetObject("btnClearStripe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearStripe.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearStripe.ItemAppearance.Normal.Options.UseFont = True
        Me.btnClearStripe.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClearStripe.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnClearStripe.Name = "btnClearStripe"
        Me.btnClearStripe.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnExplode
        '
        Me.btnExplode.Caption = "Explode Graded Next"
        Me.btnExplode.Id = 209
        Me.btnExplode.ImageOptions.Image = CType(resources.GetObject("btnExplode.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExplode.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExplode.ItemAppearance.Normal.Options.UseFont = True
        Me.btnExplode.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExplode.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnExplode.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExplode.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnExplode.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExplode.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnExplode.Name = "btnExplode"
        '
        'btnShowConstraints
        '
        Me.btnShowConstraints.Caption = "Show Pattern Constraints"
        Me.btnShowConstraints.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnShowConstraints.Id = 155
        Me.btnShowConstraints.ImageOptions.Image = CType(resources.GetObject("btnShowConstraints.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowConstraints.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowConstraints.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowConstraints.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowConstraints.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnShowConstraints.Name = "btnShowConstraints"
        Me.btnShowConstraints.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnOverride
        '
        Me.btnOverride.Caption = "Override Pattern Constraints"
        Me.btnOverride.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnOverride.Enabled = False
        Me.btnOverride.Id = 203
        Me.btnOverride.ImageOptions.Image = CType(resources.GetObject("btnOverride.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOverride.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOverride.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOverride.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOverride.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOverride.Name = "btnOverride"
        Me.btnOverride.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnGuides
        '
        Me.btnGuides.Caption = "Marker Guides"
        Me.btnGuides.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnGuides.Hint = "Marker Guides"
        Me.btnGuides.Id = 191
        Me.btnGuides.ImageOptions.Image = CType(resources.GetObject("btnGuides.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGuides.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGuides.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGuides.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGuides.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnGuides.Name = "btnGuides"
        Me.btnGuides.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnShowGuides
        '
        Me.btnShowGuides.Caption = "Hide Marker Guides"
        Me.btnShowGuides.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnShowGuides.Hint = "Show/Hide Marker Guides"
        Me.btnShowGuides.Id = 192
        Me.btnShowGuides.ImageOptions.Image = CType(resources.GetObject("btnShowGuides.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowGuides.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowGuides.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowGuides.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnShowGuides.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnShowGuides.Name = "btnShowGuides"
        Me.btnShowGuides.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnDeleteGuides
        '
        Me.btnDeleteGuides.Caption = "Delete Marker Guides"
        Me.btnDeleteGuides.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnDeleteGuides.Hint = "Delete Marker Guides"
        Me.btnDeleteGuides.Id = 193
        Me.btnDeleteGuides.ImageOptions.Image = CType(resources.GetObject("btnDeleteGuides.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteGuides.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDeleteGuides.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDeleteGuides.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDeleteGuides.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDeleteGuides.Name = "btnDeleteGuides"
        Me.btnDeleteGuides.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnLayoutText
        '
        Me.btnLayoutText.Caption = "Layout Text"
        Me.btnLayoutText.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnLayoutText.Hint = "Layout Text"
        Me.btnLayoutText.Id = 184
        Me.btnLayoutText.ImageOptions.Image = CType(resources.GetObject("btnLayoutText.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLayoutText.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLayoutText.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLayoutText.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLayoutText.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLayoutText.Name = "btnLayoutText"
        Me.btnLayoutText.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnGroup
        '
        Me.btnGroup.Caption = "Group Layout Text"
        Me.btnGroup.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnGroup.Hint = "Group Layout Text"
        Me.btnGroup.Id = 185
        Me.btnGroup.ImageOptions.Image = CType(resources.GetObject("btnGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGroup.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGroup.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnUngroup
        '
        Me.btnUngroup.Caption = "Ungroup Layout Text"
        Me.btnUngroup.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnUngroup.Hint = "Ungroup Layout Text"
        Me.btnUngroup.Id = 186
        Me.btnUngroup.ImageOptions.Image = CType(resources.GetObject("btnUngroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroup.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroup.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnUngroup.Name = "btnUngroup"
        Me.btnUngroup.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnOI
        '
        Me.btnOI.Caption = "Layout Information"
        Me.btnOI.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnOI.Id = 162
        Me.btnOI.ImageOptions.Image = CType(resources.GetObject("btnOI.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOI.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOI.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOI.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOI.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOI.Name = "btnOI"
        Me.btnOI.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "Tools"
        Me.mnuTools.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.mnuTools.Id = 3
        Me.mnuTools.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTools.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipH, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnMirror, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScaleUp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScaleDown), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTiltPlus, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTiltMinus), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLeft, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDown), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMarry, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUnmarry)})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Copy"
        Me.btnCopy.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnCopy.Enabled = False
        Me.btnCopy.Hint = "Copy"
        Me.btnCopy.Id = 43
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShortcutKeyDisplayString = "CO"
        Me.btnCopy.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnFlipH
        '
        Me.btnFlipH.Caption = "Flip Horizontal"
        Me.btnFlipH.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnFlipH.Enabled = False
        Me.btnFlipH.Hint = "Flip Horizontal"
        Me.btnFlipH.Id = 45
        Me.btnFlipH.ImageOptions.Image = CType(resources.GetObject("btnFlipH.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipH.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipH.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipH.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnFlipH.Name = "btnFlipH"
        Me.btnFlipH.ShortcutKeyDisplayString = "FH"
        Me.btnFlipH.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnFlipV
        '
        Me.btnFlipV.Caption = "Flip Vertical"
        Me.btnFlipV.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnFlipV.Enabled = False
        Me.btnFlipV.Hint = "Flip Vertical"
        Me.btnFlipV.Id = 46
        Me.btnFlipV.ImageOptions.Image = CType(resources.GetObject("btnFlipV.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipV.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipV.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipV.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.ShortcutKeyDisplayString = "FV"
        Me.btnFlipV.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnMirror
        '
        Me.btnMirror.Caption = "Mirror"
        Me.btnMirror.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnMirror.Enabled = False
        Me.btnMirror.Hint = "Mirror"
        Me.btnMirror.Id = 163
        Me.btnMirror.ImageOptions.Image = CType(resources.GetObject("btnMirror.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMirror.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMirror.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMirror.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMirror.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnMirror.Name = "btnMirror"
        Me.btnMirror.ShortcutKeyDisplayString = "MI"
        Me.btnMirror.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnRotate
        '
        Me.btnRotate.Caption = "Rotate"
        Me.btnRotate.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnRotate.Enabled = False
        Me.btnRotate.Hint = "Rotate"
        Me.btnRotate.Id = 53
        Me.btnRotate.ImageOptions.Image = CType(resources.GetObject("btnRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotate.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotate.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.ShortcutKeyDisplayString = "RO"
        Me.btnRotate.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnScaleUp
        '
        Me.btnScaleUp.Caption = "Scale Up"
        Me.btnScaleUp.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnScaleUp.Enabled = False
        Me.btnScaleUp.Hint = "Scale Up"
        Me.btnScaleUp.Id = 56
        Me.btnScaleUp.ImageOptions.Image = CType(resources.GetObject("btnScaleUp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScaleUp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScaleUp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScaleUp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScaleUp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnScaleUp.Name = "btnScaleUp"
        Me.btnScaleUp.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnScaleDown
        '
        Me.btnScaleDown.Caption = "Scale Down"
        Me.btnScaleDown.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnScaleDown.Enabled = False
        Me.btnScaleDown.Hint = "Scale Down"
        Me.btnScaleDown.Id = 187
        Me.btnScaleDown.ImageOptions.Image = CType(resources.GetObject("btnScaleDown.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScaleDown.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScaleDown.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScaleDown.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScaleDown.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnScaleDown.Name = "btnScaleDown"
        Me.btnScaleDown.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnTiltPlus
        '
        Me.btnTiltPlus.Caption = "Tilt +"
        Me.btnTiltPlus.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnTiltPlus.Enabled = False
        Me.btnTiltPlus.Hint = "Tilt Plus"
        Me.btnTiltPlus.Id = 149
        Me.btnTiltPlus.ImageOptions.Image = CType(resources.GetObject("btnTiltPlus.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTiltPlus.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTiltPlus.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTiltPlus.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTiltPlus.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnTiltPlus.Name = "btnTiltPlus"
        Me.btnTiltPlus.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnTiltMinus
        '
        Me.btnTiltMinus.Caption = "Tilt -"
        Me.btnTiltMinus.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnTiltMinus.Enabled = False
        Me.btnTiltMinus.Hint = "Tilt Minus"
        Me.btnTiltMinus.Id = 150
        Me.btnTiltMinus.ImageOptions.Image = CType(resources.GetObject("btnTiltMinus.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTiltMinus.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTiltMinus.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTiltMinus.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTiltMinus.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnTiltMinus.Name = "btnTiltMinus"
        Me.btnTiltMinus.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnLeft
        '
        Me.btnLeft.Caption = "Move Left"
        Me.btnLeft.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnLeft.Enabled = False
        Me.btnLeft.Hint = "Move Left"
        Me.btnLeft.Id = 174
        Me.btnLeft.ImageOptions.Image = CType(resources.GetObject("btnLeft.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLeft.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLeft.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLeft.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLeft.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnRight
        '
        Me.btnRight.Caption = "Move Right"
        Me.btnRight.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnRight.Enabled = False
        Me.btnRight.Hint = "Move Right"
        Me.btnRight.Id = 175
        Me.btnRight.ImageOptions.Image = CType(resources.GetObject("btnRight.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRight.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRight.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRight.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRight.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnRight.Name = "btnRight"
        Me.btnRight.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnUp
        '
        Me.btnUp.Caption = "Move Up"
        Me.btnUp.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnUp.Enabled = False
        Me.btnUp.Hint = "Move Up"
        Me.btnUp.Id = 176
        Me.btnUp.ImageOptions.Image = CType(resources.GetObject("btnUp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnUp.Name = "btnUp"
        Me.btnUp.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnDown
        '
        Me.btnDown.Caption = "Move Down"
        Me.btnDown.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnDown.Enabled = False
        Me.btnDown.Hint = "Move Down"
        Me.btnDown.Id = 177
        Me.btnDown.ImageOptions.Image = CType(resources.GetObject("btnDown.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDown.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDown.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDown.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDown.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDown.Name = "btnDown"
        Me.btnDown.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnMarry
        '
        Me.btnMarry.Caption = "Marry Patterns"
        Me.btnMarry.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnMarry.Enabled = False
        Me.btnMarry.Id = 194
        Me.btnMarry.ImageOptions.Image = CType(resources.GetObject("btnMarry.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMarry.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMarry.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMarry.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMarry.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnMarry.Name = "btnMarry"
        Me.btnMarry.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnUnmarry
        '
        Me.btnUnmarry.Caption = "Unmarry Patterns"
        Me.btnUnmarry.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnUnmarry.Enabled = False
        Me.btnUnmarry.Id = 195
        Me.btnUnmarry.ImageOptions.Image = CType(resources.GetObject("btnUnmarry.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnmarry.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnmarry.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnmarry.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnmarry.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnUnmarry.Name = "btnUnmarry"
        Me.btnUnmarry.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'mnuZooms
        '
        Me.mnuZooms.Caption = "Zooms"
        Me.mnuZooms.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.mnuZooms.Id = 6
        Me.mnuZooms.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuZooms.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuZooms.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuZooms.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuZooms.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan)})
        Me.mnuZooms.Name = "mnuZooms"
        Me.mnuZooms.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomAll.Hint = "Zoom All"
        Me.btnZoomAll.Id = 76
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        Me.btnZoomAll.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnZoomWindow
        '
        Me.btnZoomWindow.Caption = "Zoom Window"
        Me.btnZoomWindow.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomWindow.Hint = "Zoom Window"
        Me.btnZoomWindow.Id = 77
        Me.btnZoomWindow.ImageOptions.Image = CType(resources.GetObject("btnZoomWindow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWindow.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWindow.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWindow.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWindow.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomWindow.Name = "btnZoomWindow"
        Me.btnZoomWindow.ShortcutKeyDisplayString = "ZW"
        Me.btnZoomWindow.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnZoomSelected
        '
        Me.btnZoomSelected.Caption = "Zoom Selected"
        Me.btnZoomSelected.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomSelected.Hint = "Zoom Selected"
        Me.btnZoomSelected.Id = 81
        Me.btnZoomSelected.ImageOptions.Image = CType(resources.GetObject("btnZoomSelected.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomSelected.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomSelected.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomSelected.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomSelected.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomSelected.Name = "btnZoomSelected"
        Me.btnZoomSelected.ShortcutKeyDisplayString = "ZS"
        Me.btnZoomSelected.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Caption = "Zoom In"
        Me.btnZoomIn.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomIn.Hint = "Zoom In"
        Me.btnZoomIn.Id = 182
        Me.btnZoomIn.ImageOptions.Image = CType(resources.GetObject("btnZoomIn.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomIn.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomIn.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomIn.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.ShortcutKeyDisplayString = "ZI"
        Me.btnZoomIn.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Caption = "Zoom Out"
        Me.btnZoomOut.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomOut.Hint = "Zoom Out"
        Me.btnZoomOut.Id = 183
        Me.btnZoomOut.ImageOptions.Image = CType(resources.GetObject("btnZoomOut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomOut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomOut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomOut.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.ShortcutKeyDisplayString = "ZO"
        Me.btnZoomOut.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnPan
        '
        Me.btnPan.Caption = "Pan Once"
        Me.btnPan.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnPan.Id = 208
        Me.btnPan.ImageOptions.Image = CType(resources.GetObject("btnPan.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPan.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPan.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPan.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPan.Name = "btnPan"
        Me.btnPan.ShortcutKeyDisplayString = "PA"
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.mnuHelp.Id = 8
        Me.mnuHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp)})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Program Help"
        Me.btnHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.btnHelp.Id = 96
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'Bar4
        '
        Me.Bar4.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar4.BarAppearance.Normal.Options.UseFont = True
        Me.Bar4.BarName = "Custom 5"
        Me.Bar4.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStyleNum), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.sbPattern), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCurrLengthIns), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCurrWidth), New DevExpress.XtraBars.LinkPersistInfo(Me.lblSpreadType), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCmd)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.DrawSizeGrip = True
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Status Bar"
        '
        'sbStyleNum
        '
        Me.sbStyleNum.Caption = "Layout:"
        Me.sbStyleNum.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.sbStyleNum.Id = 113
        Me.sbStyleNum.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbStyleNum.ItemAppearance.Normal.Options.UseFont = True
        Me.sbStyleNum.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbStyleNum.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.sbStyleNum.Name = "sbStyleNum"
        Me.sbStyleNum.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "     "
        Me.BarStaticItem1.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.BarStaticItem1.Id = 169
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'sbPattern
        '
        Me.sbPattern.Caption = "Pattern:"
        Me.sbPattern.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.sbPattern.Id = 168
        Me.sbPattern.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbPattern.ItemAppearance.Normal.Options.UseFont = True
        Me.sbPattern.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbPattern.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.sbPattern.Name = "sbPattern"
        Me.sbPattern.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'lblCurrLengthIns
        '
        Me.lblCurrLengthIns.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblCurrLengthIns.Caption = "Current Length:"
        Me.lblCurrLengthIns.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblCurrLengthIns.Id = 123
        Me.lblCurrLengthIns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrLengthIns.ItemAppearance.Normal.Options.UseFont = True
        Me.lblCurrLengthIns.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrLengthIns.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblCurrLengthIns.Name = "lblCurrLengthIns"
        Me.lblCurrLengthIns.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        Me.lblCurrLengthIns.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'lblCurrWidth
        '
        Me.lblCurrWidth.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblCurrWidth.Caption = "Width:"
        Me.lblCurrWidth.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblCurrWidth.Id = 130
        Me.lblCurrWidth.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrWidth.ItemAppearance.Normal.Options.UseFont = True
        Me.lblCurrWidth.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrWidth.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblCurrWidth.Name = "lblCurrWidth"
        Me.lblCurrWidth.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        Me.lblCurrWidth.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'lblSpreadType
        '
        Me.lblSpreadType.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblSpreadType.Caption = "Spread Type:"
        Me.lblSpreadType.CategoryGuid = New System.Guid("204c9db8-9757-40f2-8cd1-0844bd6bfe8e")
        Me.lblSpreadType.Id = 135
        Me.lblSpreadType.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblSpreadType.ItemAppearance.Normal.Options.UseFont = True
        Me.lblSpreadType.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblSpreadType.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblSpreadType.Name = "lblSpreadType"
        Me.lblSpreadType.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        Me.lblSpreadType.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'lblCmd
        '
        Me.lblCmd.Caption = "  "
        Me.lblCmd.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.lblCmd.Id = 167
        Me.lblCmd.Name = "lblCmd"
        '
        'Bar1
        '
        Me.Bar1.BarName = "ToolBar1"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalculate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOverride), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowStripes), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipH), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMirror), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScaleUp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScaleDown), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnits, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "ToolBar1"
        '
        'btnUnits
        '
        Me.btnUnits.Caption = "Units: IN"
        Me.btnUnits.CategoryGuid = New System.Guid("9919980a-f935-4a53-a2d1-8936d98295f3")
        Me.btnUnits.Id = 108
        Me.btnUnits.ImageOptions.Image = CType(resources.GetObject("btnUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnits.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnits.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnUnits.Name = "btnUnits"
        Me.btnUnits.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'Bar3
        '
        Me.Bar3.BarName = "Toolbar2"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Left
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSpace, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSelect, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEscape), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEnter)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DisableClose = True
        Me.Bar3.OptionsBar.DisableCustomization = True
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.Text = "Toolbar2"
        '
        'btnSpace
        '
        Me.btnSpace.Caption = "Space"
        Me.btnSpace.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSpace.Id = 204
        Me.btnSpace.ImageOptions.Image = CType(resources.GetObject("btnSpace.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpace.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpace.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSpace.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpace.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSpace.Name = "btnSpace"
        Me.btnSpace.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnSelect
        '
        Me.btnSelect.Caption = "Select"
        Me.btnSelect.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSelect.Id = 207
        Me.btnSelect.ImageOptions.Image = CType(resources.GetObject("btnSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelect.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelect.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnEscape
        '
        Me.btnEscape.Caption = "Escape"
        Me.btnEscape.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnEscape.Id = 205
        Me.btnEscape.ImageOptions.Image = CType(resources.GetObject("btnEscape.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEscape.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEscape.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEscape.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEscape.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnEscape.Name = "btnEscape"
        Me.btnEscape.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'btnEnter
        '
        Me.btnEnter.Caption = "Enter"
        Me.btnEnter.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnEnter.Id = 206
        Me.btnEnter.ImageOptions.Image = CType(resources.GetObject("btnEnter.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEnter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEnter.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEnter.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEnter.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'Bar5
        '
        Me.Bar5.BarName = "MoveToolbar"
        Me.Bar5.DockCol = 1
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.Bar5.FloatLocation = New System.Drawing.Point(276, 432)
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDown), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTiltPlus, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTiltMinus)})
        Me.Bar5.Offset = 166
        Me.Bar5.Text = "MoveToolbar"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesBar.ItemsFont = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Pressed.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Pressed.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesRibbon.Item.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesRibbon.Item.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesRibbon.ItemPressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.BarAndDockingController1.AppearancesRibbon.ItemPressed.Options.UseFont = True
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barToolbars
        Me.barDockControlTop.Size = New System.Drawing.Size(1267, 68)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 773)
        Me.barDockControlBottom.Manager = Me.barToolbars
        Me.barDockControlBottom.Size = New System.Drawing.Size(1267, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 68)
        Me.barDockControlLeft.Manager = Me.barToolbars
        Me.barDockControlLeft.Size = New System.Drawing.Size(43, 705)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1267, 68)
        Me.barDockControlRight.Manager = Me.barToolbars
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 705)
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AllowHtmlText = True
        Me.ToolTipController1.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.AutoPopDelay = 8000
        Me.ToolTipController1.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.KeepWhileHovered = True
        Me.ToolTipController1.ReshowDelay = 10
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ShowBeak = True
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(4, 4)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.TableLayoutPanel1.SetRowSpan(Me.CAD1, 4)
        Me.CAD1.Size = New System.Drawing.Size(922, 697)
        Me.CAD1.TabIndex = 15
        '
        'btnSnapMid2Pts
        '
        Me.btnSnapMid2Pts.Caption = "Snap Mid 2 Pts"
        Me.btnSnapMid2Pts.CategoryGuid = New System.Guid("d8a503b8-57cb-4e7f-a6eb-3c66b6159fec")
        Me.btnSnapMid2Pts.Id = 106
        Me.btnSnapMid2Pts.ImageOptions.Image = CType(resources.GetObject("btnSnapMid2Pts.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSnapMid2Pts.Name = "btnSnapMid2Pts"
        Me.btnSnapMid2Pts.ShortcutKeyDisplayString = "S2"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 294.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CADPatterns, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CAD1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(43, 68)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 204.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1224, 705)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'CADPatterns
        '
        Me.CADPatterns.BackColor = System.Drawing.Color.White
        Me.CADPatterns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADPatterns.Location = New System.Drawing.Point(934, 44)
        Me.CADPatterns.Margin = New System.Windows.Forms.Padding(4)
        Me.CADPatterns.Name = "CADPatterns"
        Me.CADPatterns.Size = New System.Drawing.Size(286, 196)
        Me.CADPatterns.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkRotate)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(933, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(288, 34)
        Me.PanelControl1.TabIndex = 197
        '
        'chkRotate
        '
        Me.chkRotate.EditValue = True
        Me.chkRotate.Location = New System.Drawing.Point(19, 5)
        Me.chkRotate.Name = "chkRotate"
        Me.chkRotate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkRotate.Properties.Appearance.Options.UseFont = True
        Me.chkRotate.Properties.Caption = "Align grainline on placement"
        Me.chkRotate.Size = New System.Drawing.Size(261, 22)
        Me.chkRotate.TabIndex = 332
        Me.chkRotate.TabStop = False
        Me.chkRotate.Tag = "6"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(933, 259)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(288, 443)
        Me.GroupControl3.TabIndex = 196
        Me.GroupControl3.Text = "Patterns"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.tvPatterns)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(284, 416)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'tvPatterns
        '
        Me.tvPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPatterns.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPatterns.ImageIndex = 0
        Me.tvPatterns.ImageList = Me.imgPatterns
        Me.tvPatterns.Location = New System.Drawing.Point(0, 0)
        Me.tvPatterns.Name = "tvPatterns"
        Me.tvPatterns.SelectedImageIndex = 0
        Me.tvPatterns.Size = New System.Drawing.Size(284, 416)
        Me.tvPatterns.TabIndex = 330
        '
        'imgPatterns
        '
        Me.imgPatterns.ImageStream = CType(resources.GetObject("imgPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.imgPatterns.Images.SetKeyName(0, "B0.png")
        Me.imgPatterns.Images.SetKeyName(1, "B1.png")
        Me.imgPatterns.Images.SetKeyName(2, "B2.png")
        Me.imgPatterns.Images.SetKeyName(3, "B3.png")
        Me.imgPatterns.Images.SetKeyName(4, "B4.png")
        Me.imgPatterns.Images.SetKeyName(5, "B5.png")
        Me.imgPatterns.Images.SetKeyName(6, "B6.png")
        Me.imgPatterns.Images.SetKeyName(7, "B7.png")
        Me.imgPatterns.Images.SetKeyName(8, "B8.png")
        Me.imgPatterns.Images.SetKeyName(9, "B9.png")
        Me.imgPatterns.Images.SetKeyName(10, "B10.png")
        Me.imgPatterns.Images.SetKeyName(11, "B11.png")
        Me.imgPatterns.Images.SetKeyName(12, "B0.png")
        Me.imgPatterns.Images.SetKeyName(13, "B1.png")
        Me.imgPatterns.Images.SetKeyName(14, "B2.png")
        Me.imgPatterns.Images.SetKeyName(15, "B3.png")
        Me.imgPatterns.Images.SetKeyName(16, "B4.png")
        Me.imgPatterns.Images.SetKeyName(17, "B5.png")
        Me.imgPatterns.Images.SetKeyName(18, "B6.png")
        Me.imgPatterns.Images.SetKeyName(19, "B7.png")
        Me.imgPatterns.Images.SetKeyName(20, "B8.png")
        Me.imgPatterns.Images.SetKeyName(21, "B9.png")
        Me.imgPatterns.Images.SetKeyName(22, "B10.png")
        Me.imgPatterns.Images.SetKeyName(23, "B11.png")
        '
        'frmYardage
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1267, 802)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmYardage.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "frmYardage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marker Layout"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barToolbars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.chkRotate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
