Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatterns))
        Me.imgStatusList = New System.Windows.Forms.ImageList(Me.components)
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.SD1 = New System.Windows.Forms.SaveFileDialog()
        Me.PDSBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMerge = New DevExpress.XtraBars.BarButtonItem()
        Me.btnViewer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveAs = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDXF = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPNG = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReprint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintMarks = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpenFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSysMgr = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSelect = New DevExpress.XtraBars.BarSubItem()
        Me.btnSelectAdjoining = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectCrossing = New DevExpress.XtraBars.BarButtonItem()
        Me.btnColorSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReverseSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectSymbols = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectionFilter = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBFTool = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTFTool = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuCreate = New DevExpress.XtraBars.BarSubItem()
        Me.btnLine = New DevExpress.XtraBars.BarButtonItem()
        Me.btnArc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCircle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnContLine = New DevExpress.XtraBars.BarButtonItem()
        Me.btnContinuousCurve = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCurve = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRectangle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnText = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpec = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPoint = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.btnIntersect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLocateMid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLocatePt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOffset = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovePoint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRN = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScissors = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSegment = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSquareLine = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStretch = New DevExpress.XtraBars.BarButtonItem()
        Me.btnErase = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUndo = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTransform = New DevExpress.XtraBars.BarSubItem()
        Me.btnAlign = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnalign = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopyRadial = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipH = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipV = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMirror = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotateAngle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRotateUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScale = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDesign = New DevExpress.XtraBars.BarSubItem()
        Me.btnDartTransfer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSlashSpread = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSlashPivot = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTrueDart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTruePleat = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMoveDart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFoldOut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeams = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuMeasure = New DevExpress.XtraBars.BarSubItem()
        Me.btnMeasure = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMeasureAngle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMeasureXY = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTapeMeasure = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSymbols = New DevExpress.XtraBars.BarSubItem()
        Me.btnPlaceSymbol = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSaveSymbol = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNotches = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFillSymbol = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuZooms = New DevExpress.XtraBars.BarSubItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWindow = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomIn = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomOut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomPrevious = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomSelected = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPan = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuObjects = New DevExpress.XtraBars.BarSubItem()
        Me.btnObjectManager = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObjectSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnChange = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCHQuick = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMatch = New DevExpress.XtraBars.BarButtonItem()
        Me.btnObjectInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUngroupOverride = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNameGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnResetObjects = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEraseInvalid = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUtilities = New DevExpress.XtraBars.BarSubItem()
        Me.btnConstPt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCalculator = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCalcScale = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDecimalChart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSizes = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSetGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnViewGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDeleteGrid = New DevExpress.XtraBars.BarButtonItem()
        Me.btnResetDocker = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTS = New DevExpress.XtraBars.BarButtonItem()
        Me.chkTR = New DevExpress.XtraBars.BarCheckItem()
        Me.sbSpacer1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnCalcEdit = New DevExpress.XtraBars.BarEditItem()
        Me.riCalcEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.txtCopyLength = New DevExpress.XtraBars.BarEditItem()
        Me.riCopyLength = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.btnCopyLength = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.sbSpacer = New DevExpress.XtraBars.BarStaticItem()
        Me.SideToolbar = New DevExpress.XtraBars.Bar()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.sbDrawingName = New DevExpress.XtraBars.BarStaticItem()
        Me.barStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboType = New DevExpress.XtraBars.BarEditItem()
        Me.ricboLineType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.sbSpacer3 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbColorEdit = New DevExpress.XtraBars.BarEditItem()
        Me.ricboColor = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboStyle = New DevExpress.XtraBars.BarEditItem()
        Me.ricboStyle = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbcboWidth = New DevExpress.XtraBars.BarEditItem()
        Me.ricboWidth = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.barNumbers = New DevExpress.XtraBars.Bar()
        Me.btn1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn4 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn5 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn6 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn7 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn8 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn9 = New DevExpress.XtraBars.BarButtonItem()
        Me.btn0 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDec = New DevExpress.XtraBars.BarButtonItem()
        Me.btnComma = New DevExpress.XtraBars.BarButtonItem()
        Me.barTouchMode = New DevExpress.XtraBars.Bar()
        Me.btnEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpace = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEscape = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSelectMulti = New DevExpress.XtraBars.BarCheckItem()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem()
        Me.btnRefLines = New DevExpress.XtraBars.BarButtonItem()
        Me.chkPan = New DevExpress.XtraBars.BarCheckItem()
        Me.btnSuperTips = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PDSBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riCalcEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riCopyLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboLineType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgStatusList
        '
        Me.imgStatusList.ImageStream = CType(resources.GetObject("imgStatusList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStatusList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStatusList.Images.SetKeyName(0, "LineWidth0.gif")
        Me.imgStatusList.Images.SetKeyName(1, "LineWidth1.gif")
        Me.imgStatusList.Images.SetKeyName(2, "LineWidth2.gif")
        Me.imgStatusList.Images.SetKeyName(3, "LineWidth3.gif")
        Me.imgStatusList.Images.SetKeyName(4, "LineWidth4.gif")
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.AppearancesBar.ItemsFont = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Disabled.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.MainMenuAppearance.Pressed.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Disabled.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Hovered.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Normal.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.StatusBarAppearance.Pressed.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuBar.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuBar.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuCaption.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.SubMenu.MenuCaption.Options.UseFont = True
        Me.BarAndDockingController1.AppearancesBar.SubMenu.SideStrip.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarAndDockingController1.AppearancesBar.SubMenu.SideStrip.Options.UseFont = True
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.lblCmd)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(44, 85)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(2225, 36)
        Me.PanelControl1.TabIndex = 14
        '
        'lblCmd
        '
        Me.lblCmd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCmd.AutoSize = True
        Me.lblCmd.BackColor = System.Drawing.Color.Transparent
        Me.lblCmd.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCmd.Location = New System.Drawing.Point(11, 10)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(44, 18)
        Me.lblCmd.TabIndex = 3
        Me.lblCmd.Text = "CMD"
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(44, 121)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(2225, 928)
        Me.CAD1.TabIndex = 19
        '
        'PDSBarManager
        '
        Me.PDSBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.SideToolbar, Me.Bar4, Me.Bar1, Me.Bar3, Me.Bar5, Me.barNumbers, Me.barTouchMode, Me.Bar6})
        Me.PDSBarManager.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("File", New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")), New DevExpress.XtraBars.BarManagerCategory("Select", New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")), New DevExpress.XtraBars.BarManagerCategory("Create", New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")), New DevExpress.XtraBars.BarManagerCategory("Design", New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")), New DevExpress.XtraBars.BarManagerCategory("Measure", New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")), New DevExpress.XtraBars.BarManagerCategory("Zooms", New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")), New DevExpress.XtraBars.BarManagerCategory("Utilities", New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")), New DevExpress.XtraBars.BarManagerCategory("Help", New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")), New DevExpress.XtraBars.BarManagerCategory("Symbols", New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")), New DevExpress.XtraBars.BarManagerCategory("Status Bar", New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")), New DevExpress.XtraBars.BarManagerCategory("Numbers", New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")), New DevExpress.XtraBars.BarManagerCategory("TouchMode", New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")), New DevExpress.XtraBars.BarManagerCategory("Objects", New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")), New DevExpress.XtraBars.BarManagerCategory("Transform", New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334"))})
        Me.PDSBarManager.Controller = Me.BarAndDockingController1
        Me.PDSBarManager.DockControls.Add(Me.barDockControlTop)
        Me.PDSBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.PDSBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.PDSBarManager.DockControls.Add(Me.barDockControlRight)
        Me.PDSBarManager.Form = Me
        Me.PDSBarManager.Images = Me.imgStatusList
        Me.PDSBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuSelect, Me.mnuCreate, Me.mnuTools, Me.btnScissors, Me.mnuDesign, Me.mnuMeasure, Me.mnuZooms, Me.mnuUtilities, Me.mnuHelp, Me.mnuSymbols, Me.btnNew, Me.btnOpen, Me.btnMerge, Me.btnViewer, Me.btnSave, Me.btnSaveAs, Me.btnCut, Me.btnDXF, Me.btnPNG, Me.btnPrint, Me.btnReprint, Me.btnPrintMarks, Me.btnOpenFolder, Me.btnSelectAdjoining, Me.btnSelectAll, Me.btnSelectCrossing, Me.btnColorSelect, Me.btnLine, Me.btnArc, Me.btnCircle, Me.btnContLine, Me.btnContinuousCurve, Me.btnCurve, Me.btnRectangle, Me.btnText, Me.btnSpec, Me.btnAlign, Me.btnAH, Me.btnAV, Me.btnUnalign, Me.btnCopy, Me.btnCopyRadial, Me.btnFlipH, Me.btnFlipV, Me.btnLocateMid, Me.btnLocatePt, Me.btnMirror, Me.btnMovePoint, Me.btnRotate, Me.btnRotateAngle, Me.btnRotateUnits, Me.btnScale, Me.btnSegment, Me.btnSquareLine, Me.btnDartTransfer, Me.btnSlashSpread, Me.btnSlashPivot, Me.btnTrueDart, Me.btnTruePleat, Me.btnMoveDart, Me.btnPlaceSymbol, Me.btnMeasure, Me.btnMeasureAngle, Me.btnMeasureXY, Me.btnTapeMeasure, Me.btnZoomAll, Me.btnZoomWindow, Me.btnZoomIn, Me.btnZoomOut, Me.btnZoomPrevious, Me.btnZoomSelected, Me.btnConstPt, Me.btnChange, Me.btnCalculator, Me.btnDecimalChart, Me.btnGroup, Me.btnUngroup, Me.btnHelp, Me.btnUnits, Me.btnObjectInfo, Me.sbDrawingName, Me.sbSpacer1, Me.sbSpacer3, Me.sbColorEdit, Me.BarStaticItem2, Me.sbcboStyle, Me.BarStaticItem5, Me.sbcboWidth, Me.btnPoint, Me.BarStaticItem1, Me.btnCalcEdit, Me.btnObjectSettings, Me.btnNotches, Me.btnSelectionFilter, Me.btnBFTool, Me.btnTFTool, Me.btnStretch, Me.btnFoldOut, Me.btnIntersect, Me.btnOffset, Me.btnSeams, Me.btnRN, Me.btnMT, Me.btnReverseSelect, Me.btnObjectManager, Me.btnSizes, Me.btnUngroupOverride, Me.btnSaveSymbol, Me.btnSelectSymbols, Me.btnRefLines, Me.btnSetGrid, Me.btnViewGrid, Me.btnDeleteGrid, Me.sbcboType, Me.barStaticItem3, Me.btnUndo, Me.btnErase, Me.btnTS, Me.btnResetDocker, Me.btnEraseInvalid, Me.btnCalcScale, Me.btnEnter, Me.btnSpace, Me.btnEscape, Me.btn1, Me.btn2, Me.btn3, Me.btn4, Me.btn5, Me.btn6, Me.btn7, Me.btn8, Me.btn9, Me.btn0, Me.btnDec, Me.btnComma, Me.btnSelectMulti, Me.chkPan, Me.btnHome, Me.sbSpacer, Me.btnNameGroup, Me.btnMatch, Me.btnPan, Me.mnuObjects, Me.btnResetObjects, Me.btnFillSymbol, Me.txtCopyLength, Me.btnCHQuick, Me.btnCopyLength, Me.mnuTransform, Me.btnSysMgr, Me.btnExit, Me.chkTR, Me.btnSuperTips})
        Me.PDSBarManager.MainMenu = Me.Bar2
        Me.PDSBarManager.MaxItemId = 253
        Me.PDSBarManager.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ricboColor, Me.ricboStyle, Me.ricboWidth, Me.ricboLineType, Me.RepositoryItemCalcEdit1, Me.riCalcEdit, Me.RepositoryItemCheckEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.riCopyLength})
        Me.PDSBarManager.ShowScreenTipsInMenus = True
        Me.PDSBarManager.StatusBar = Me.Bar4
        Me.PDSBarManager.ToolTipController = Me.ToolTipController1
        '
        'Bar2
        '
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuCreate), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTools), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTransform), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDesign), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMeasure), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSymbols), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZooms), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuObjects), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUtilities), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer1, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnCalcEdit, "", False, True, True, 68), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.txtCopyLength, "", True, True, True, 79, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopyLength), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnUnits, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = "&File"
        Me.mnuFile.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.mnuFile.Id = 0
        Me.mnuFile.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuFile.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.KeyTip, Me.btnNew, "", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard, "", ""), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMerge), New DevExpress.XtraBars.LinkPersistInfo(Me.btnViewer), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveAs), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCut, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDXF), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPNG), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReprint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrintMarks), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpenFolder, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHome, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSysMgr), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExit)})
        Me.mnuFile.Name = "mnuFile"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnNew.Id = 12
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.ShortcutKeyDisplayString = "Ctrl+N"
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpen.Id = 13
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.ShortcutKeyDisplayString = "Ctrl+O"
        '
        'btnMerge
        '
        Me.btnMerge.Caption = "Merge"
        Me.btnMerge.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnMerge.Id = 14
        Me.btnMerge.ImageOptions.Image = CType(resources.GetObject("btnMerge.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMerge.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMerge.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.ShortcutKeyDisplayString = "FM"
        '
        'btnViewer
        '
        Me.btnViewer.Caption = "Pattern Viewer"
        Me.btnViewer.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnViewer.Id = 188
        Me.btnViewer.ImageOptions.Image = CType(resources.GetObject("btnViewer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnViewer.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewer.ItemAppearance.Normal.Options.UseFont = True
        Me.btnViewer.Name = "btnViewer"
        Me.btnViewer.ShortcutKeyDisplayString = "PV"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSave.Id = 15
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShortcutKeyDisplayString = "Ctrl+S"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Caption = "Save As"
        Me.btnSaveAs.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSaveAs.Id = 16
        Me.btnSaveAs.ImageOptions.Image = CType(resources.GetObject("btnSaveAs.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveAs.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAs.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.ShortcutKeyDisplayString = "FA"
        '
        'btnCut
        '
        Me.btnCut.Caption = "Save to Cut File"
        Me.btnCut.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnCut.Id = 159
        Me.btnCut.ImageOptions.Image = CType(resources.GetObject("btnCut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCut.Name = "btnCut"
        Me.btnCut.ShortcutKeyDisplayString = "FT"
        '
        'btnDXF
        '
        Me.btnDXF.Caption = "Save to DXF"
        Me.btnDXF.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnDXF.Id = 246
        Me.btnDXF.ImageOptions.Image = CType(resources.GetObject("btnDXF.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDXF.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDXF.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDXF.Name = "btnDXF"
        '
        'btnPNG
        '
        Me.btnPNG.Caption = "Save to PNG"
        Me.btnPNG.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPNG.Id = 245
        Me.btnPNG.ImageOptions.Image = CType(resources.GetObject("btnPNG.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPNG.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPNG.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPNG.Name = "btnPNG"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print/Plot"
        Me.btnPrint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrint.Id = 158
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShortcutKeyDisplayString = "Ctrl+P"
        '
        'btnReprint
        '
        Me.btnReprint.Caption = "Reprint"
        Me.btnReprint.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnReprint.Id = 160
        Me.btnReprint.ImageOptions.Image = CType(resources.GetObject("btnReprint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReprint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.ShortcutKeyDisplayString = "RP"
        '
        'btnPrintMarks
        '
        Me.btnPrintMarks.Caption = "Print Registration Marks - ON"
        Me.btnPrintMarks.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnPrintMarks.Id = 193
        Me.btnPrintMarks.ImageOptions.Image = CType(resources.GetObject("btnPrintMarks.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrintMarks.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMarks.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrintMarks.Name = "btnPrintMarks"
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Caption = "Open File Manager"
        Me.btnOpenFolder.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnOpenFolder.Id = 148
        Me.btnOpenFolder.ImageOptions.Image = CType(resources.GetObject("btnOpenFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenFolder.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenFolder.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpenFolder.Name = "btnOpenFolder"
        '
        'btnHome
        '
        Me.btnHome.Caption = "Show Home Screen"
        Me.btnHome.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnHome.Id = 218
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        '
        'btnSysMgr
        '
        Me.btnSysMgr.Caption = "Exit to System Manager"
        Me.btnSysMgr.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSysMgr.Id = 248
        Me.btnSysMgr.ImageOptions.Image = CType(resources.GetObject("btnSysMgr.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSysMgr.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSysMgr.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSysMgr.Name = "btnSysMgr"
        '
        'btnExit
        '
        Me.btnExit.Caption = "Exit Pattern Design"
        Me.btnExit.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnExit.Id = 21
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ItemAppearance.Normal.Options.UseFont = True
        Me.btnExit.Name = "btnExit"
        Me.btnExit.ShortcutKeyDisplayString = "FX"
        '
        'mnuSelect
        '
        Me.mnuSelect.Caption = "&Select"
        Me.mnuSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.mnuSelect.Id = 1
        Me.mnuSelect.ItemAppearance.Disabled.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Disabled.Options.UseFont = True
        Me.mnuSelect.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Hovered.Options.UseFont = True
        Me.mnuSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSelect.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAdjoining, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectCrossing), New DevExpress.XtraBars.LinkPersistInfo(Me.btnColorSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnReverseSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectSymbols), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectionFilter, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBFTool), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTFTool)})
        Me.mnuSelect.Name = "mnuSelect"
        '
        'btnSelectAdjoining
        '
        Me.btnSelectAdjoining.Caption = "Select Adjoining"
        Me.btnSelectAdjoining.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectAdjoining.Id = 164
        Me.btnSelectAdjoining.ImageOptions.Image = CType(resources.GetObject("btnSelectAdjoining.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAdjoining.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAdjoining.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectAdjoining.Name = "btnSelectAdjoining"
        Me.btnSelectAdjoining.ShortcutKeyDisplayString = "SJ"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectAll.Id = 23
        Me.btnSelectAll.ImageOptions.Image = CType(resources.GetObject("btnSelectAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.ShortcutKeyDisplayString = "SA"
        '
        'btnSelectCrossing
        '
        Me.btnSelectCrossing.Caption = "Select Crossing"
        Me.btnSelectCrossing.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectCrossing.Id = 24
        Me.btnSelectCrossing.ImageOptions.Image = CType(resources.GetObject("btnSelectCrossing.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectCrossing.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectCrossing.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectCrossing.Name = "btnSelectCrossing"
        Me.btnSelectCrossing.ShortcutKeyDisplayString = "SC"
        '
        'btnColorSelect
        '
        Me.btnColorSelect.Caption = "Color Select"
        Me.btnColorSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnColorSelect.Id = 25
        Me.btnColorSelect.ImageOptions.Image = CType(resources.GetObject("btnColorSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnColorSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnColorSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnColorSelect.Name = "btnColorSelect"
        Me.btnColorSelect.ShortcutKeyDisplayString = "CS"
        '
        'btnReverseSelect
        '
        Me.btnReverseSelect.Caption = "Reverse Selection"
        Me.btnReverseSelect.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnReverseSelect.Id = 175
        Me.btnReverseSelect.ImageOptions.Image = CType(resources.GetObject("btnReverseSelect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReverseSelect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnReverseSelect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReverseSelect.Name = "btnReverseSelect"
        Me.btnReverseSelect.ShortcutKeyDisplayString = "RS"
        '
        'btnSelectSymbols
        '
        Me.btnSelectSymbols.Caption = "Select Symbols"
        Me.btnSelectSymbols.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectSymbols.Id = 180
        Me.btnSelectSymbols.ImageOptions.Image = CType(resources.GetObject("btnSelectSymbols.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectSymbols.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectSymbols.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectSymbols.Name = "btnSelectSymbols"
        Me.btnSelectSymbols.ShortcutKeyDisplayString = "SB"
        '
        'btnSelectionFilter
        '
        Me.btnSelectionFilter.Caption = "Selection Filter"
        Me.btnSelectionFilter.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnSelectionFilter.Id = 161
        Me.btnSelectionFilter.ImageOptions.Image = CType(resources.GetObject("btnSelectionFilter.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectionFilter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectionFilter.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectionFilter.Name = "btnSelectionFilter"
        Me.btnSelectionFilter.ShortcutKeyDisplayString = "SF"
        '
        'btnBFTool
        '
        Me.btnBFTool.Caption = "Select Objects"
        Me.btnBFTool.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnBFTool.Id = 162
        Me.btnBFTool.ImageOptions.Image = CType(resources.GetObject("btnBFTool.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBFTool.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnBFTool.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBFTool.Name = "btnBFTool"
        Me.btnBFTool.ShortcutKeyDisplayString = "BF"
        '
        'btnTFTool
        '
        Me.btnTFTool.Caption = "Select Object Types"
        Me.btnTFTool.CategoryGuid = New System.Guid("1f585453-689c-423a-b5c0-248748cb9fb1")
        Me.btnTFTool.Id = 163
        Me.btnTFTool.ImageOptions.Image = CType(resources.GetObject("btnTFTool.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTFTool.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTFTool.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTFTool.Name = "btnTFTool"
        Me.btnTFTool.ShortcutKeyDisplayString = "TF"
        '
        'mnuCreate
        '
        Me.mnuCreate.Caption = "&Create"
        Me.mnuCreate.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.mnuCreate.Id = 2
        Me.mnuCreate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuCreate.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuCreate.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnArc), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCircle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnContLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnContinuousCurve), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCurve), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRectangle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnText, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSpec), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint)})
        Me.mnuCreate.Name = "mnuCreate"
        '
        'btnLine
        '
        Me.btnLine.Caption = "Line"
        Me.btnLine.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnLine.Id = 30
        Me.btnLine.ImageOptions.Image = CType(resources.GetObject("btnLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLine.Name = "btnLine"
        Me.btnLine.ShortcutKeyDisplayString = "LI"
        '
        'btnArc
        '
        Me.btnArc.Caption = "Arc"
        Me.btnArc.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnArc.Id = 34
        Me.btnArc.ImageOptions.Image = CType(resources.GetObject("btnArc.ImageOptions.Image"), System.Drawing.Image)
        Me.btnArc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnArc.ItemAppearance.Normal.Options.UseFont = True
        Me.btnArc.Name = "btnArc"
        Me.btnArc.ShortcutKeyDisplayString = "AR"
        '
        'btnCircle
        '
        Me.btnCircle.Caption = "Circle"
        Me.btnCircle.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnCircle.Id = 35
        Me.btnCircle.ImageOptions.Image = CType(resources.GetObject("btnCircle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCircle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCircle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCircle.Name = "btnCircle"
        Me.btnCircle.ShortcutKeyDisplayString = "CI"
        '
        'btnContLine
        '
        Me.btnContLine.Caption = "Continuous Line"
        Me.btnContLine.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnContLine.Id = 154
        Me.btnContLine.ImageOptions.Image = CType(resources.GetObject("btnContLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnContLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnContLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnContLine.Name = "btnContLine"
        Me.btnContLine.ShortcutKeyDisplayString = "CL"
        '
        'btnContinuousCurve
        '
        Me.btnContinuousCurve.Caption = "Continuous Curve"
        Me.btnContinuousCurve.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnContinuousCurve.Id = 37
        Me.btnContinuousCurve.ImageOptions.Image = CType(resources.GetObject("btnContinuousCurve.ImageOptions.Image"), System.Drawing.Image)
        Me.btnContinuousCurve.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnContinuousCurve.ItemAppearance.Normal.Options.UseFont = True
        Me.btnContinuousCurve.Name = "btnContinuousCurve"
        Me.btnContinuousCurve.ShortcutKeyDisplayString = "CC"
        '
        'btnCurve
        '
        Me.btnCurve.Caption = "Curve"
        Me.btnCurve.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnCurve.Id = 38
        Me.btnCurve.ImageOptions.Image = CType(resources.GetObject("btnCurve.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCurve.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCurve.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCurve.Name = "btnCurve"
        Me.btnCurve.ShortcutKeyDisplayString = "CV"
        '
        'btnRectangle
        '
        Me.btnRectangle.Caption = "Rectangle"
        Me.btnRectangle.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnRectangle.Id = 39
        Me.btnRectangle.ImageOptions.Image = CType(resources.GetObject("btnRectangle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRectangle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRectangle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRectangle.Name = "btnRectangle"
        Me.btnRectangle.ShortcutKeyDisplayString = "RE"
        '
        'btnText
        '
        Me.btnText.Caption = "Text"
        Me.btnText.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnText.Id = 40
        Me.btnText.ImageOptions.Image = CType(resources.GetObject("btnText.ImageOptions.Image"), System.Drawing.Image)
        Me.btnText.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnText.ItemAppearance.Normal.Options.UseFont = True
        Me.btnText.Name = "btnText"
        Me.btnText.ShortcutKeyDisplayString = "TE"
        '
        'btnSpec
        '
        Me.btnSpec.Caption = "Specification"
        Me.btnSpec.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnSpec.Id = 41
        Me.btnSpec.ImageOptions.Image = CType(resources.GetObject("btnSpec.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpec.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpec.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSpec.Name = "btnSpec"
        Me.btnSpec.ShortcutKeyDisplayString = "SK"
        '
        'btnPoint
        '
        Me.btnPoint.Caption = "Point"
        Me.btnPoint.CategoryGuid = New System.Guid("dc45e00a-bd6b-436d-9763-7e016e48c67e")
        Me.btnPoint.Id = 140
        Me.btnPoint.ImageOptions.Image = CType(resources.GetObject("btnPoint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPoint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPoint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPoint.Name = "btnPoint"
        Me.btnPoint.ShortcutKeyDisplayString = "PO"
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "&Tools"
        Me.mnuTools.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.mnuTools.Id = 3
        Me.mnuTools.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnIntersect, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLocateMid), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLocatePt), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOffset, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMT), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMovePoint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRN), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScissors, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSegment), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSquareLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStretch), New DevExpress.XtraBars.LinkPersistInfo(Me.btnErase, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo)})
        Me.mnuTools.Name = "mnuTools"
        '
        'btnIntersect
        '
        Me.btnIntersect.Caption = "Intersect"
        Me.btnIntersect.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnIntersect.Id = 47
        Me.btnIntersect.ImageOptions.Image = CType(resources.GetObject("btnIntersect.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIntersect.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnIntersect.ItemAppearance.Normal.Options.UseFont = True
        Me.btnIntersect.Name = "btnIntersect"
        Me.btnIntersect.ShortcutKeyDisplayString = "IN"
        '
        'btnLocateMid
        '
        Me.btnLocateMid.Caption = "Locate Mid Point"
        Me.btnLocateMid.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnLocateMid.Id = 48
        Me.btnLocateMid.ImageOptions.Image = CType(resources.GetObject("btnLocateMid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLocateMid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLocateMid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLocateMid.Name = "btnLocateMid"
        Me.btnLocateMid.ShortcutKeyDisplayString = "LM"
        '
        'btnLocatePt
        '
        Me.btnLocatePt.Caption = "Locate Points"
        Me.btnLocatePt.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnLocatePt.Id = 49
        Me.btnLocatePt.ImageOptions.Image = CType(resources.GetObject("btnLocatePt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLocatePt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLocatePt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLocatePt.Name = "btnLocatePt"
        Me.btnLocatePt.ShortcutKeyDisplayString = "LP"
        '
        'btnOffset
        '
        Me.btnOffset.Caption = "Offset"
        Me.btnOffset.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnOffset.Id = 52
        Me.btnOffset.ImageOptions.Image = CType(resources.GetObject("btnOffset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOffset.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOffset.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOffset.Name = "btnOffset"
        Me.btnOffset.ShortcutKeyDisplayString = "OF"
        '
        'btnMT
        '
        Me.btnMT.Caption = "Mitre"
        Me.btnMT.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnMT.Id = 170
        Me.btnMT.ImageOptions.Image = CType(resources.GetObject("btnMT.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMT.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMT.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMT.Name = "btnMT"
        Me.btnMT.ShortcutKeyDisplayString = "MT"
        '
        'btnMovePoint
        '
        Me.btnMovePoint.Caption = "Move Point"
        Me.btnMovePoint.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnMovePoint.Id = 51
        Me.btnMovePoint.ImageOptions.Image = CType(resources.GetObject("btnMovePoint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMovePoint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMovePoint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMovePoint.Name = "btnMovePoint"
        Me.btnMovePoint.ShortcutKeyDisplayString = "MP"
        '
        'btnRN
        '
        Me.btnRN.Caption = "Rounding"
        Me.btnRN.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnRN.Id = 169
        Me.btnRN.ImageOptions.Image = CType(resources.GetObject("btnRN.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRN.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRN.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRN.Name = "btnRN"
        Me.btnRN.ShortcutKeyDisplayString = "RN"
        '
        'btnScissors
        '
        Me.btnScissors.Caption = "Scissors"
        Me.btnScissors.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnScissors.Id = 57
        Me.btnScissors.ImageOptions.Image = CType(resources.GetObject("btnScissors.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScissors.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScissors.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScissors.Name = "btnScissors"
        Me.btnScissors.ShortcutKeyDisplayString = "BR"
        '
        'btnSegment
        '
        Me.btnSegment.Caption = "Segment"
        Me.btnSegment.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSegment.Id = 58
        Me.btnSegment.ImageOptions.Image = CType(resources.GetObject("btnSegment.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSegment.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSegment.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSegment.Name = "btnSegment"
        Me.btnSegment.ShortcutKeyDisplayString = "SG"
        '
        'btnSquareLine
        '
        Me.btnSquareLine.Caption = "Square Line"
        Me.btnSquareLine.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnSquareLine.Id = 59
        Me.btnSquareLine.ImageOptions.Image = CType(resources.GetObject("btnSquareLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSquareLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSquareLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSquareLine.Name = "btnSquareLine"
        Me.btnSquareLine.ShortcutKeyDisplayString = "SQ"
        '
        'btnStretch
        '
        Me.btnStretch.Caption = "Stretch"
        Me.btnStretch.CategoryGuid = New System.Guid("46e5aed7-6e3d-446d-b181-7e1f916b1a32")
        Me.btnStretch.Id = 165
        Me.btnStretch.ImageOptions.Image = CType(resources.GetObject("btnStretch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStretch.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnStretch.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStretch.Name = "btnStretch"
        Me.btnStretch.ShortcutKeyDisplayString = "ST"
        '
        'btnErase
        '
        Me.btnErase.Caption = "Erase Objects"
        Me.btnErase.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnErase.Id = 191
        Me.btnErase.ImageOptions.Image = CType(resources.GetObject("btnErase.ImageOptions.Image"), System.Drawing.Image)
        Me.btnErase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnErase.ItemAppearance.Normal.Options.UseFont = True
        Me.btnErase.Name = "btnErase"
        Me.btnErase.ShortcutKeyDisplayString = "ER"
        '
        'btnUndo
        '
        Me.btnUndo.Caption = "Undo"
        Me.btnUndo.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnUndo.Id = 22
        Me.btnUndo.ImageOptions.Image = CType(resources.GetObject("btnUndo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUndo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.ShortcutKeyDisplayString = "Ctrl+Z"
        '
        'mnuTransform
        '
        Me.mnuTransform.Caption = "T&ransform"
        Me.mnuTransform.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.mnuTransform.Id = 247
        Me.mnuTransform.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTransform.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTransform.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlign), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAH), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUnalign), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopyRadial), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipH, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMirror), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotateAngle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotateUnits), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScale, True)})
        Me.mnuTransform.Name = "mnuTransform"
        '
        'btnAlign
        '
        Me.btnAlign.Caption = "Align"
        Me.btnAlign.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnAlign.Id = 42
        Me.btnAlign.ImageOptions.Image = CType(resources.GetObject("btnAlign.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAlign.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnAlign.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAlign.Name = "btnAlign"
        Me.btnAlign.ShortcutKeyDisplayString = "AL"
        '
        'btnAH
        '
        Me.btnAH.Caption = "Align Horizontal"
        Me.btnAH.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnAH.Id = 171
        Me.btnAH.ImageOptions.Image = CType(resources.GetObject("btnAH.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnAH.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAH.Name = "btnAH"
        Me.btnAH.ShortcutKeyDisplayString = "AH"
        '
        'btnAV
        '
        Me.btnAV.Caption = "Align Vertical"
        Me.btnAV.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnAV.Id = 172
        Me.btnAV.ImageOptions.Image = CType(resources.GetObject("btnAV.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnAV.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAV.Name = "btnAV"
        Me.btnAV.ShortcutKeyDisplayString = "AV"
        '
        'btnUnalign
        '
        Me.btnUnalign.Caption = "Unalign"
        Me.btnUnalign.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnUnalign.Id = 173
        Me.btnUnalign.ImageOptions.Image = CType(resources.GetObject("btnUnalign.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnalign.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnalign.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnalign.Name = "btnUnalign"
        Me.btnUnalign.ShortcutKeyDisplayString = "UA"
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Copy Objects"
        Me.btnCopy.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnCopy.Id = 43
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShortcutKeyDisplayString = "CO"
        '
        'btnCopyRadial
        '
        Me.btnCopyRadial.Caption = "Copy Radial"
        Me.btnCopyRadial.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnCopyRadial.Id = 44
        Me.btnCopyRadial.ImageOptions.Image = CType(resources.GetObject("btnCopyRadial.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopyRadial.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopyRadial.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopyRadial.Name = "btnCopyRadial"
        Me.btnCopyRadial.ShortcutKeyDisplayString = "RC"
        '
        'btnFlipH
        '
        Me.btnFlipH.Caption = "Flip Horizontal"
        Me.btnFlipH.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnFlipH.Id = 45
        Me.btnFlipH.ImageOptions.Image = CType(resources.GetObject("btnFlipH.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipH.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipH.Name = "btnFlipH"
        Me.btnFlipH.ShortcutKeyDisplayString = "FH"
        '
        'btnFlipV
        '
        Me.btnFlipV.Caption = "Flip Vertical"
        Me.btnFlipV.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnFlipV.Id = 46
        Me.btnFlipV.ImageOptions.Image = CType(resources.GetObject("btnFlipV.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFlipV.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.ShortcutKeyDisplayString = "FV"
        '
        'btnMirror
        '
        Me.btnMirror.Caption = "Mirror"
        Me.btnMirror.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnMirror.Id = 50
        Me.btnMirror.ImageOptions.Image = CType(resources.GetObject("btnMirror.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMirror.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMirror.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMirror.Name = "btnMirror"
        Me.btnMirror.ShortcutKeyDisplayString = "MI"
        '
        'btnRotate
        '
        Me.btnRotate.Caption = "Rotate"
        Me.btnRotate.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnRotate.Id = 53
        Me.btnRotate.ImageOptions.Image = CType(resources.GetObject("btnRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.ShortcutKeyDisplayString = "RO"
        '
        'btnRotateAngle
        '
        Me.btnRotateAngle.Caption = "Rotate by Angle"
        Me.btnRotateAngle.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnRotateAngle.Id = 54
        Me.btnRotateAngle.ImageOptions.Image = CType(resources.GetObject("btnRotateAngle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotateAngle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotateAngle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotateAngle.Name = "btnRotateAngle"
        Me.btnRotateAngle.ShortcutKeyDisplayString = "RA"
        '
        'btnRotateUnits
        '
        Me.btnRotateUnits.Caption = "Rotate by Units"
        Me.btnRotateUnits.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnRotateUnits.Id = 55
        Me.btnRotateUnits.ImageOptions.Image = CType(resources.GetObject("btnRotateUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotateUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRotateUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRotateUnits.Name = "btnRotateUnits"
        Me.btnRotateUnits.ShortcutKeyDisplayString = "RU"
        '
        'btnScale
        '
        Me.btnScale.Caption = "Scale"
        Me.btnScale.CategoryGuid = New System.Guid("2a04f1b4-45cb-4ddd-b817-a63d4626d334")
        Me.btnScale.Id = 56
        Me.btnScale.ImageOptions.Image = CType(resources.GetObject("btnScale.ImageOptions.Image"), System.Drawing.Image)
        Me.btnScale.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnScale.ItemAppearance.Normal.Options.UseFont = True
        Me.btnScale.Name = "btnScale"
        Me.btnScale.ShortcutKeyDisplayString = "SZ"
        '
        'mnuDesign
        '
        Me.mnuDesign.Caption = "&Design"
        Me.mnuDesign.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.mnuDesign.Id = 4
        Me.mnuDesign.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuDesign.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuDesign.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnDartTransfer, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSlashSpread), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSlashPivot), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTrueDart, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTruePleat), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMoveDart), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFoldOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeams, True)})
        Me.mnuDesign.Name = "mnuDesign"
        '
        'btnDartTransfer
        '
        Me.btnDartTransfer.Caption = "Dart Transfer"
        Me.btnDartTransfer.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnDartTransfer.Id = 60
        Me.btnDartTransfer.ImageOptions.Image = CType(resources.GetObject("btnDartTransfer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDartTransfer.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDartTransfer.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDartTransfer.Name = "btnDartTransfer"
        Me.btnDartTransfer.ShortcutKeyDisplayString = "DT"
        '
        'btnSlashSpread
        '
        Me.btnSlashSpread.Caption = "Slash/Spread"
        Me.btnSlashSpread.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnSlashSpread.Id = 61
        Me.btnSlashSpread.ImageOptions.Image = CType(resources.GetObject("btnSlashSpread.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSlashSpread.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSlashSpread.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSlashSpread.Name = "btnSlashSpread"
        Me.btnSlashSpread.ShortcutKeyDisplayString = "SS"
        '
        'btnSlashPivot
        '
        Me.btnSlashPivot.Caption = "Slash/Pivot"
        Me.btnSlashPivot.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnSlashPivot.Id = 62
        Me.btnSlashPivot.ImageOptions.Image = CType(resources.GetObject("btnSlashPivot.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSlashPivot.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSlashPivot.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSlashPivot.Name = "btnSlashPivot"
        Me.btnSlashPivot.ShortcutKeyDisplayString = "SV"
        '
        'btnTrueDart
        '
        Me.btnTrueDart.Caption = "True Dart"
        Me.btnTrueDart.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnTrueDart.Id = 63
        Me.btnTrueDart.ImageOptions.Image = CType(resources.GetObject("btnTrueDart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTrueDart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTrueDart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTrueDart.Name = "btnTrueDart"
        Me.btnTrueDart.ShortcutKeyDisplayString = "TD"
        '
        'btnTruePleat
        '
        Me.btnTruePleat.Caption = "True Pleat"
        Me.btnTruePleat.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnTruePleat.Id = 64
        Me.btnTruePleat.ImageOptions.Image = CType(resources.GetObject("btnTruePleat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTruePleat.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTruePleat.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTruePleat.Name = "btnTruePleat"
        Me.btnTruePleat.ShortcutKeyDisplayString = "TP"
        '
        'btnMoveDart
        '
        Me.btnMoveDart.Caption = "Move Dart Point"
        Me.btnMoveDart.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnMoveDart.Id = 65
        Me.btnMoveDart.ImageOptions.Image = CType(resources.GetObject("btnMoveDart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMoveDart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMoveDart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMoveDart.Name = "btnMoveDart"
        Me.btnMoveDart.ShortcutKeyDisplayString = "MD"
        '
        'btnFoldOut
        '
        Me.btnFoldOut.Caption = "Fold Out"
        Me.btnFoldOut.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnFoldOut.Id = 166
        Me.btnFoldOut.ImageOptions.Image = CType(resources.GetObject("btnFoldOut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFoldOut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFoldOut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFoldOut.Name = "btnFoldOut"
        Me.btnFoldOut.ShortcutKeyDisplayString = "FD"
        '
        'btnSeams
        '
        Me.btnSeams.Caption = "Seam Allowances"
        Me.btnSeams.CategoryGuid = New System.Guid("7645bb1d-9464-4166-a3f5-8de03a9a9631")
        Me.btnSeams.Id = 168
        Me.btnSeams.ImageOptions.Image = CType(resources.GetObject("btnSeams.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeams.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSeams.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSeams.Name = "btnSeams"
        Me.btnSeams.ShortcutKeyDisplayString = "SL"
        '
        'mnuMeasure
        '
        Me.mnuMeasure.Caption = "&Measure"
        Me.mnuMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.mnuMeasure.Id = 5
        Me.mnuMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuMeasure.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnMeasure, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMeasureAngle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMeasureXY), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTapeMeasure)})
        Me.mnuMeasure.Name = "mnuMeasure"
        '
        'btnMeasure
        '
        Me.btnMeasure.Caption = "Measure Distance"
        Me.btnMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnMeasure.Id = 70
        Me.btnMeasure.ImageOptions.Image = CType(resources.GetObject("btnMeasure.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.ShortcutKeyDisplayString = "MS"
        '
        'btnMeasureAngle
        '
        Me.btnMeasureAngle.Caption = "Measure Angle"
        Me.btnMeasureAngle.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnMeasureAngle.Id = 71
        Me.btnMeasureAngle.ImageOptions.Image = CType(resources.GetObject("btnMeasureAngle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasureAngle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasureAngle.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMeasureAngle.Name = "btnMeasureAngle"
        Me.btnMeasureAngle.ShortcutKeyDisplayString = "MA"
        '
        'btnMeasureXY
        '
        Me.btnMeasureXY.Caption = "Measure X/Y"
        Me.btnMeasureXY.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnMeasureXY.Id = 174
        Me.btnMeasureXY.ImageOptions.Image = CType(resources.GetObject("btnMeasureXY.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasureXY.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasureXY.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMeasureXY.Name = "btnMeasureXY"
        Me.btnMeasureXY.ShortcutKeyDisplayString = "MX"
        '
        'btnTapeMeasure
        '
        Me.btnTapeMeasure.Caption = "Tape Measure"
        Me.btnTapeMeasure.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnTapeMeasure.Id = 72
        Me.btnTapeMeasure.ImageOptions.Image = CType(resources.GetObject("btnTapeMeasure.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTapeMeasure.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTapeMeasure.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTapeMeasure.Name = "btnTapeMeasure"
        Me.btnTapeMeasure.ShortcutKeyDisplayString = "TM"
        '
        'mnuSymbols
        '
        Me.mnuSymbols.Caption = "S&ymbols"
        Me.mnuSymbols.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.mnuSymbols.Id = 10
        Me.mnuSymbols.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuSymbols.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuSymbols.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPlaceSymbol), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveSymbol), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNotches, True)})
        Me.mnuSymbols.Name = "mnuSymbols"
        '
        'btnPlaceSymbol
        '
        Me.btnPlaceSymbol.Caption = "Place Symbol"
        Me.btnPlaceSymbol.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.btnPlaceSymbol.Id = 66
        Me.btnPlaceSymbol.ImageOptions.Image = CType(resources.GetObject("btnPlaceSymbol.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPlaceSymbol.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPlaceSymbol.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPlaceSymbol.Name = "btnPlaceSymbol"
        Me.btnPlaceSymbol.ShortcutKeyDisplayString = "PS"
        '
        'btnSaveSymbol
        '
        Me.btnSaveSymbol.Caption = "Save Symbol"
        Me.btnSaveSymbol.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.btnSaveSymbol.Id = 179
        Me.btnSaveSymbol.ImageOptions.Image = CType(resources.GetObject("btnSaveSymbol.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveSymbol.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSaveSymbol.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSaveSymbol.Name = "btnSaveSymbol"
        Me.btnSaveSymbol.ShortcutKeyDisplayString = "SY"
        '
        'btnNotches
        '
        Me.btnNotches.Caption = "Notches"
        Me.btnNotches.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.btnNotches.Id = 157
        Me.btnNotches.ImageOptions.Image = CType(resources.GetObject("btnNotches.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNotches.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNotches.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNotches.Name = "btnNotches"
        Me.btnNotches.ShortcutKeyDisplayString = "NT"
        '
        'btnFillSymbol
        '
        Me.btnFillSymbol.Caption = "Fill Symbol"
        Me.btnFillSymbol.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.btnFillSymbol.Id = 239
        Me.btnFillSymbol.ImageOptions.Image = CType(resources.GetObject("btnFillSymbol.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFillSymbol.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnFillSymbol.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFillSymbol.Name = "btnFillSymbol"
        Me.btnFillSymbol.ShortcutKeyDisplayString = "FI"
        '
        'mnuZooms
        '
        Me.mnuZooms.Caption = "&Zooms"
        Me.mnuZooms.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.mnuZooms.Id = 6
        Me.mnuZooms.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuZooms.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuZooms.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomPrevious), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan)})
        Me.mnuZooms.Name = "mnuZooms"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomAll.Id = 76
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        '
        'btnZoomWindow
        '
        Me.btnZoomWindow.Caption = "Zoom Window"
        Me.btnZoomWindow.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomWindow.Id = 77
        Me.btnZoomWindow.ImageOptions.Image = CType(resources.GetObject("btnZoomWindow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWindow.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWindow.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWindow.Name = "btnZoomWindow"
        Me.btnZoomWindow.ShortcutKeyDisplayString = "ZW"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Caption = "Zoom In"
        Me.btnZoomIn.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomIn.Id = 78
        Me.btnZoomIn.ImageOptions.Image = CType(resources.GetObject("btnZoomIn.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomIn.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomIn.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.ShortcutKeyDisplayString = "ZI"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Caption = "Zoom Out"
        Me.btnZoomOut.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomOut.Id = 79
        Me.btnZoomOut.ImageOptions.Image = CType(resources.GetObject("btnZoomOut.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomOut.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomOut.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.ShortcutKeyDisplayString = "ZO"
        '
        'btnZoomPrevious
        '
        Me.btnZoomPrevious.Caption = "Zoom Previous"
        Me.btnZoomPrevious.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomPrevious.Id = 80
        Me.btnZoomPrevious.ImageOptions.Image = CType(resources.GetObject("btnZoomPrevious.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomPrevious.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomPrevious.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomPrevious.Name = "btnZoomPrevious"
        Me.btnZoomPrevious.ShortcutKeyDisplayString = "ZP"
        '
        'btnZoomSelected
        '
        Me.btnZoomSelected.Caption = "Zoom Selected"
        Me.btnZoomSelected.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnZoomSelected.Id = 81
        Me.btnZoomSelected.ImageOptions.Image = CType(resources.GetObject("btnZoomSelected.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomSelected.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomSelected.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomSelected.Name = "btnZoomSelected"
        Me.btnZoomSelected.ShortcutKeyDisplayString = "ZS"
        '
        'btnPan
        '
        Me.btnPan.Caption = "Pan Once"
        Me.btnPan.CategoryGuid = New System.Guid("03d088d7-16b6-4a27-8d0a-8af247230c78")
        Me.btnPan.Id = 236
        Me.btnPan.ImageOptions.Image = CType(resources.GetObject("btnPan.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPan.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPan.Name = "btnPan"
        Me.btnPan.ShortcutKeyDisplayString = "PA"
        '
        'mnuObjects
        '
        Me.mnuObjects.Caption = "&Objects"
        Me.mnuObjects.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.mnuObjects.Id = 237
        Me.mnuObjects.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuObjects.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuObjects.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnObjectManager), New DevExpress.XtraBars.LinkPersistInfo(Me.btnObjectSettings), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChange), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCHQuick), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMatch), New DevExpress.XtraBars.LinkPersistInfo(Me.btnObjectInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroupOverride), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNameGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnResetObjects, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEraseInvalid)})
        Me.mnuObjects.Name = "mnuObjects"
        '
        'btnObjectManager
        '
        Me.btnObjectManager.Caption = "Object Manager"
        Me.btnObjectManager.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectManager.Id = 176
        Me.btnObjectManager.ImageOptions.Image = CType(resources.GetObject("btnObjectManager.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectManager.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectManager.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectManager.Name = "btnObjectManager"
        Me.btnObjectManager.ShortcutKeyDisplayString = "OM"
        '
        'btnObjectSettings
        '
        Me.btnObjectSettings.Caption = "Object Settings"
        Me.btnObjectSettings.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectSettings.Id = 155
        Me.btnObjectSettings.ImageOptions.Image = CType(resources.GetObject("btnObjectSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectSettings.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectSettings.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectSettings.Name = "btnObjectSettings"
        Me.btnObjectSettings.ShortcutKeyDisplayString = "OP"
        '
        'btnChange
        '
        Me.btnChange.Caption = "Change Object Settings"
        Me.btnChange.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnChange.Id = 83
        Me.btnChange.ImageOptions.Image = CType(resources.GetObject("btnChange.ImageOptions.Image"), System.Drawing.Image)
        Me.btnChange.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnChange.ItemAppearance.Normal.Options.UseFont = True
        Me.btnChange.Name = "btnChange"
        Me.btnChange.ShortcutKeyDisplayString = "CH"
        '
        'btnCHQuick
        '
        Me.btnCHQuick.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnCHQuick.Caption = "Quick Change"
        Me.btnCHQuick.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnCHQuick.Id = 243
        Me.btnCHQuick.ImageOptions.Image = CType(resources.GetObject("btnCHQuick.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCHQuick.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHQuick.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCHQuick.Name = "btnCHQuick"
        Me.btnCHQuick.ShortcutKeyDisplayString = "QC"
        '
        'btnMatch
        '
        Me.btnMatch.Caption = "Match Object"
        Me.btnMatch.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnMatch.Id = 235
        Me.btnMatch.ImageOptions.Image = CType(resources.GetObject("btnMatch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMatch.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMatch.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMatch.Name = "btnMatch"
        Me.btnMatch.ShortcutKeyDisplayString = "MO"
        '
        'btnObjectInfo
        '
        Me.btnObjectInfo.Caption = "Object Information"
        Me.btnObjectInfo.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnObjectInfo.Id = 112
        Me.btnObjectInfo.ImageOptions.Image = CType(resources.GetObject("btnObjectInfo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnObjectInfo.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnObjectInfo.ItemAppearance.Normal.Options.UseFont = True
        Me.btnObjectInfo.Name = "btnObjectInfo"
        Me.btnObjectInfo.ShortcutKeyDisplayString = "OI"
        '
        'btnGroup
        '
        Me.btnGroup.Caption = "Group Objects"
        Me.btnGroup.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnGroup.Id = 91
        Me.btnGroup.ImageOptions.Image = CType(resources.GetObject("btnGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnGroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.ShortcutKeyDisplayString = "Ctrl+G"
        '
        'btnUngroup
        '
        Me.btnUngroup.Caption = "Ungroup Objects"
        Me.btnUngroup.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnUngroup.Id = 92
        Me.btnUngroup.ImageOptions.Image = CType(resources.GetObject("btnUngroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroup.Name = "btnUngroup"
        Me.btnUngroup.ShortcutKeyDisplayString = "Ctrl+U"
        '
        'btnUngroupOverride
        '
        Me.btnUngroupOverride.Caption = "Ungroup Objects Override"
        Me.btnUngroupOverride.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnUngroupOverride.Id = 177
        Me.btnUngroupOverride.ImageOptions.Image = CType(resources.GetObject("btnUngroupOverride.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUngroupOverride.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUngroupOverride.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUngroupOverride.Name = "btnUngroupOverride"
        Me.btnUngroupOverride.ShortcutKeyDisplayString = "UX"
        '
        'btnNameGroup
        '
        Me.btnNameGroup.Caption = "Name and Group"
        Me.btnNameGroup.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnNameGroup.Id = 234
        Me.btnNameGroup.ImageOptions.Image = CType(resources.GetObject("btnNameGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNameGroup.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNameGroup.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNameGroup.Name = "btnNameGroup"
        Me.btnNameGroup.ShortcutKeyDisplayString = "NG"
        '
        'btnResetObjects
        '
        Me.btnResetObjects.Caption = "Reset Object Defaults"
        Me.btnResetObjects.CategoryGuid = New System.Guid("79eeb2e8-37db-4301-a855-ff3961674a05")
        Me.btnResetObjects.Id = 238
        Me.btnResetObjects.ImageOptions.Image = CType(resources.GetObject("btnResetObjects.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResetObjects.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnResetObjects.ItemAppearance.Normal.Options.UseFont = True
        Me.btnResetObjects.Name = "btnResetObjects"
        Me.btnResetObjects.ShortcutKeyDisplayString = "RF"
        '
        'btnEraseInvalid
        '
        Me.btnEraseInvalid.Caption = "Delete Invalid Objects"
        Me.btnEraseInvalid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnEraseInvalid.Id = 197
        Me.btnEraseInvalid.ImageOptions.Image = CType(resources.GetObject("btnEraseInvalid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEraseInvalid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEraseInvalid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEraseInvalid.Name = "btnEraseInvalid"
        Me.btnEraseInvalid.ShortcutKeyDisplayString = "DI"
        '
        'mnuUtilities
        '
        Me.mnuUtilities.Caption = "&Utilities"
        Me.mnuUtilities.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.mnuUtilities.Id = 7
        Me.mnuUtilities.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuUtilities.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuUtilities.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnConstPt), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalculator, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalcScale), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDecimalChart), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSizes, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSetGrid, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnViewGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.btnResetDocker, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTS), New DevExpress.XtraBars.LinkPersistInfo(Me.chkTR)})
        Me.mnuUtilities.Name = "mnuUtilities"
        '
        'btnConstPt
        '
        Me.btnConstPt.Caption = "Construction Points"
        Me.btnConstPt.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnConstPt.Id = 82
        Me.btnConstPt.ImageOptions.Image = CType(resources.GetObject("btnConstPt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConstPt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnConstPt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnConstPt.Name = "btnConstPt"
        Me.btnConstPt.ShortcutKeyDisplayString = "CP"
        '
        'btnCalculator
        '
        Me.btnCalculator.Caption = "Calculator"
        Me.btnCalculator.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalculator.Id = 85
        Me.btnCalculator.ImageOptions.Image = CType(resources.GetObject("btnCalculator.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalculator.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalculator.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalculator.Name = "btnCalculator"
        Me.btnCalculator.ShortcutKeyDisplayString = "CA"
        '
        'btnCalcScale
        '
        Me.btnCalcScale.Caption = "Calculate and Scale"
        Me.btnCalcScale.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalcScale.Id = 198
        Me.btnCalcScale.ImageOptions.Image = CType(resources.GetObject("btnCalcScale.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCalcScale.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalcScale.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalcScale.Name = "btnCalcScale"
        Me.btnCalcScale.ShortcutKeyDisplayString = "CT"
        '
        'btnDecimalChart
        '
        Me.btnDecimalChart.Caption = "Decimal Chart"
        Me.btnDecimalChart.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnDecimalChart.Id = 86
        Me.btnDecimalChart.ImageOptions.Image = CType(resources.GetObject("btnDecimalChart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDecimalChart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDecimalChart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDecimalChart.Name = "btnDecimalChart"
        Me.btnDecimalChart.ShortcutKeyDisplayString = "DC"
        '
        'btnSizes
        '
        Me.btnSizes.Caption = "Size Manager"
        Me.btnSizes.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnSizes.Id = 186
        Me.btnSizes.ImageOptions.Image = CType(resources.GetObject("btnSizes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSizes.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSizes.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSizes.Name = "btnSizes"
        Me.btnSizes.ShortcutKeyDisplayString = "SR"
        '
        'btnSetGrid
        '
        Me.btnSetGrid.Caption = "Grid Settings"
        Me.btnSetGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnSetGrid.Id = 182
        Me.btnSetGrid.ImageOptions.Image = CType(resources.GetObject("btnSetGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSetGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSetGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSetGrid.Name = "btnSetGrid"
        Me.btnSetGrid.ShortcutKeyDisplayString = "GR"
        '
        'btnViewGrid
        '
        Me.btnViewGrid.Caption = "Grid View"
        Me.btnViewGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnViewGrid.Id = 183
        Me.btnViewGrid.ImageOptions.Image = CType(resources.GetObject("btnViewGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnViewGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnViewGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnViewGrid.Name = "btnViewGrid"
        Me.btnViewGrid.ShortcutKeyDisplayString = "GV"
        '
        'btnDeleteGrid
        '
        Me.btnDeleteGrid.Caption = "Grid Delete"
        Me.btnDeleteGrid.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnDeleteGrid.Id = 184
        Me.btnDeleteGrid.ImageOptions.Image = CType(resources.GetObject("btnDeleteGrid.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDeleteGrid.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDeleteGrid.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDeleteGrid.Name = "btnDeleteGrid"
        Me.btnDeleteGrid.ShortcutKeyDisplayString = "GD"
        '
        'btnResetDocker
        '
        Me.btnResetDocker.Caption = "Reset Docker Location"
        Me.btnResetDocker.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnResetDocker.Id = 196
        Me.btnResetDocker.ImageOptions.Image = CType(resources.GetObject("btnResetDocker.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResetDocker.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnResetDocker.ItemAppearance.Normal.Options.UseFont = True
        Me.btnResetDocker.Name = "btnResetDocker"
        '
        'btnTS
        '
        Me.btnTS.Caption = "Touch Screen Mode"
        Me.btnTS.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnTS.Hint = "Touch Screen Mode"
        Me.btnTS.Id = 194
        Me.btnTS.ImageOptions.Image = CType(resources.GetObject("btnTS.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTS.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnTS.ItemAppearance.Normal.Options.UseFont = True
        Me.btnTS.Name = "btnTS"
        Me.btnTS.ShortcutKeyDisplayString = "TS"
        '
        'chkTR
        '
        Me.chkTR.Caption = "Trace Mode - OFF"
        Me.chkTR.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.chkTR.Id = 250
        Me.chkTR.ImageOptions.Image = CType(resources.GetObject("chkTR.ImageOptions.Image"), System.Drawing.Image)
        Me.chkTR.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkTR.ItemAppearance.Normal.Options.UseFont = True
        Me.chkTR.Name = "chkTR"
        Me.chkTR.ShortcutKeyDisplayString = "TR"
        '
        'sbSpacer1
        '
        Me.sbSpacer1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbSpacer1.Caption = "  "
        Me.sbSpacer1.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbSpacer1.Id = 120
        Me.sbSpacer1.ItemAppearance.Normal.BackColor = System.Drawing.Color.Transparent
        Me.sbSpacer1.ItemAppearance.Normal.Options.UseBackColor = True
        Me.sbSpacer1.Name = "sbSpacer1"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.btnHelp.Id = 96
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem1.Caption = "Calculator:"
        Me.BarStaticItem1.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.BarStaticItem1.Id = 141
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem1.ItemAppearance.Pressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseFont = True
        Me.BarStaticItem1.ItemAppearance.Pressed.Options.UseForeColor = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'btnCalcEdit
        '
        Me.btnCalcEdit.Caption = "Calculator"
        Me.btnCalcEdit.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnCalcEdit.Edit = Me.riCalcEdit
        Me.btnCalcEdit.Id = 143
        Me.btnCalcEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCalcEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCalcEdit.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.btnCalcEdit.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCalcEdit.Name = "btnCalcEdit"
        '
        'riCalcEdit
        '
        Me.riCalcEdit.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCalcEdit.Appearance.Options.UseFont = True
        Me.riCalcEdit.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCalcEdit.AppearanceFocused.Options.UseFont = True
        Me.riCalcEdit.AutoHeight = False
        Me.riCalcEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riCalcEdit.Name = "riCalcEdit"
        '
        'txtCopyLength
        '
        Me.txtCopyLength.Caption = "Length:"
        Me.txtCopyLength.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.txtCopyLength.Edit = Me.riCopyLength
        Me.txtCopyLength.EditValue = "0"
        Me.txtCopyLength.Id = 242
        Me.txtCopyLength.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtCopyLength.ItemAppearance.Normal.Options.UseFont = True
        Me.txtCopyLength.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtCopyLength.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.txtCopyLength.Name = "txtCopyLength"
        '
        'riCopyLength
        '
        Me.riCopyLength.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCopyLength.Appearance.Options.UseFont = True
        Me.riCopyLength.AppearanceFocused.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.riCopyLength.AppearanceFocused.Options.UseFont = True
        Me.riCopyLength.AutoHeight = False
        Me.riCopyLength.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.riCopyLength.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.riCopyLength.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.riCopyLength.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.riCopyLength.MaxLength = 10
        Me.riCopyLength.Name = "riCopyLength"
        '
        'btnCopyLength
        '
        Me.btnCopyLength.Caption = "Copy Length"
        Me.btnCopyLength.CategoryGuid = New System.Guid("dae07feb-20e4-40ac-944d-e7f8cd3f6fb6")
        Me.btnCopyLength.Id = 244
        Me.btnCopyLength.ImageOptions.Image = CType(resources.GetObject("btnCopyLength.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopyLength.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopyLength.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopyLength.Name = "btnCopyLength"
        '
        'btnUnits
        '
        Me.btnUnits.Caption = "Units: IN"
        Me.btnUnits.CategoryGuid = New System.Guid("835d498d-8467-453b-bc9f-403d1189d68c")
        Me.btnUnits.Id = 108
        Me.btnUnits.ImageOptions.Image = CType(resources.GetObject("btnUnits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUnits.Name = "btnUnits"
        '
        'sbSpacer
        '
        Me.sbSpacer.Caption = "     "
        Me.sbSpacer.Id = 233
        Me.sbSpacer.Name = "sbSpacer"
        '
        'SideToolbar
        '
        Me.SideToolbar.BarName = "Bar3"
        Me.SideToolbar.DockCol = 0
        Me.SideToolbar.DockRow = 0
        Me.SideToolbar.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.SideToolbar.FloatLocation = New System.Drawing.Point(1126, 247)
        Me.SideToolbar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectCrossing), New DevExpress.XtraBars.LinkPersistInfo(Me.btnColorSelect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWindow), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomPrevious), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomSelected), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPan)})
        Me.SideToolbar.Text = "SideToolbar"
        '
        'Bar4
        '
        Me.Bar4.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar4.BarAppearance.Normal.Options.UseFont = True
        Me.Bar4.BarName = "Custom 5"
        Me.Bar4.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer1), New DevExpress.XtraBars.LinkPersistInfo(Me.sbDrawingName), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem3), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboType, "", False, True, True, 135), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer3), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbColorEdit, "", False, True, True, 61), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboStyle, "", False, True, True, 163), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem5), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.sbcboWidth, "", False, True, True, 54), New DevExpress.XtraBars.LinkPersistInfo(Me.sbSpacer1)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Status Bar"
        '
        'sbDrawingName
        '
        Me.sbDrawingName.Caption = "Drawing Name:  Drawing 1"
        Me.sbDrawingName.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbDrawingName.Id = 113
        Me.sbDrawingName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbDrawingName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbDrawingName.Name = "sbDrawingName"
        '
        'barStaticItem3
        '
        Me.barStaticItem3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.barStaticItem3.Caption = "Type:"
        Me.barStaticItem3.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.barStaticItem3.Id = 190
        Me.barStaticItem3.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barStaticItem3.ItemAppearance.Normal.Options.UseFont = True
        Me.barStaticItem3.Name = "barStaticItem3"
        '
        'sbcboType
        '
        Me.sbcboType.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboType.Caption = "Object Type"
        Me.sbcboType.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbcboType.Edit = Me.ricboLineType
        Me.sbcboType.EditValue = "Sew Lines"
        Me.sbcboType.EditWidth = 90
        Me.sbcboType.Id = 189
        Me.sbcboType.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboType.ItemAppearance.Hovered.Options.UseFont = True
        Me.sbcboType.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboType.ItemAppearance.Normal.Options.UseFont = True
        Me.sbcboType.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboType.ItemAppearance.Pressed.Options.UseFont = True
        Me.sbcboType.Name = "sbcboType"
        '
        'ricboLineType
        '
        Me.ricboLineType.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboLineType.Appearance.Options.UseFont = True
        Me.ricboLineType.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ricboLineType.AppearanceDropDown.Options.UseFont = True
        Me.ricboLineType.AutoHeight = False
        Me.ricboLineType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboLineType.DropDownRows = 15
        Me.ricboLineType.Name = "ricboLineType"
        '
        'sbSpacer3
        '
        Me.sbSpacer3.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbSpacer3.Caption = "Color:"
        Me.sbSpacer3.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbSpacer3.Id = 130
        Me.sbSpacer3.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbSpacer3.ItemAppearance.Normal.Options.UseFont = True
        Me.sbSpacer3.Name = "sbSpacer3"
        '
        'sbColorEdit
        '
        Me.sbColorEdit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbColorEdit.Caption = "Color Edit"
        Me.sbColorEdit.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbColorEdit.Edit = Me.ricboColor
        Me.sbColorEdit.EditWidth = 100
        Me.sbColorEdit.Id = 134
        Me.sbColorEdit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbColorEdit.ItemAppearance.Normal.Options.UseFont = True
        Me.sbColorEdit.Name = "sbColorEdit"
        '
        'ricboColor
        '
        Me.ricboColor.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboColor.Appearance.Options.UseFont = True
        Me.ricboColor.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboColor.AppearanceDropDown.Options.UseFont = True
        Me.ricboColor.AutoHeight = False
        Me.ricboColor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboColor.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ricboColor.Name = "ricboColor"
        Me.ricboColor.NullColor = System.Drawing.Color.Empty
        Me.ricboColor.ShowSystemColors = False
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem2.Caption = "Style:"
        Me.BarStaticItem2.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.BarStaticItem2.Id = 135
        Me.BarStaticItem2.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem2.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'sbcboStyle
        '
        Me.sbcboStyle.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboStyle.Caption = "Object Style"
        Me.sbcboStyle.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbcboStyle.Edit = Me.ricboStyle
        Me.sbcboStyle.Id = 136
        Me.sbcboStyle.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboStyle.ItemAppearance.Hovered.Options.UseFont = True
        Me.sbcboStyle.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbcboStyle.ItemAppearance.Normal.Options.UseFont = True
        Me.sbcboStyle.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbcboStyle.ItemAppearance.Pressed.Options.UseFont = True
        Me.sbcboStyle.Name = "sbcboStyle"
        '
        'ricboStyle
        '
        Me.ricboStyle.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboStyle.Appearance.Options.UseFont = True
        Me.ricboStyle.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboStyle.AppearanceDropDown.Options.UseFont = True
        Me.ricboStyle.AutoHeight = False
        Me.ricboStyle.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboStyle.Name = "ricboStyle"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem5.Caption = "Width:"
        Me.BarStaticItem5.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.BarStaticItem5.Id = 137
        Me.BarStaticItem5.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.BarStaticItem5.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem5.Name = "BarStaticItem5"
        '
        'sbcboWidth
        '
        Me.sbcboWidth.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.sbcboWidth.Caption = "Object Width"
        Me.sbcboWidth.CategoryGuid = New System.Guid("1bbff0d3-d088-4e6c-bdc2-a0d0b2ba74a2")
        Me.sbcboWidth.Edit = Me.ricboWidth
        Me.sbcboWidth.Id = 138
        Me.sbcboWidth.ImageOptions.ImageIndex = 0
        Me.sbcboWidth.Name = "sbcboWidth"
        '
        'ricboWidth
        '
        Me.ricboWidth.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboWidth.Appearance.Options.UseFont = True
        Me.ricboWidth.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboWidth.AppearanceDropDown.Options.UseFont = True
        Me.ricboWidth.AutoHeight = False
        Me.ricboWidth.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboWidth.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ricboWidth.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 4, 4)})
        Me.ricboWidth.Name = "ricboWidth"
        Me.ricboWidth.SmallImages = Me.imgStatusList
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 2
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(566, 228)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlign), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScissors), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipH), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIntersect), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLocateMid), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLocatePt), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMirror), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMovePoint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOffset), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotateAngle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotateUnits), New DevExpress.XtraBars.LinkPersistInfo(Me.btnScale), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSegment), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSquareLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStretch), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPlaceSymbol, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNotches), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChange, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNameGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMatch), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCHQuick), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUngroup), New DevExpress.XtraBars.LinkPersistInfo(Me.chkTR, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp)})
        Me.Bar1.Offset = 591
        Me.Bar1.Text = "Tools"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Create"
        Me.Bar3.DockCol = 1
        Me.Bar3.DockRow = 1
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.FloatLocation = New System.Drawing.Point(405, 252)
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnArc), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCircle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCurve), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRectangle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnText)})
        Me.Bar3.Offset = 292
        Me.Bar3.Text = "Create"
        '
        'Bar5
        '
        Me.Bar5.BarName = "Design"
        Me.Bar5.DockCol = 1
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.Bar5.FloatLocation = New System.Drawing.Point(-62, 579)
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnDartTransfer), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSlashSpread), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSlashPivot), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTrueDart), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTruePleat), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMoveDart), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMeasure, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMeasureAngle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTapeMeasure), New DevExpress.XtraBars.LinkPersistInfo(Me.btnConstPt, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCalculator)})
        Me.Bar5.Offset = 353
        Me.Bar5.Text = "Design"
        '
        'barNumbers
        '
        Me.barNumbers.BarName = "Numbers"
        Me.barNumbers.DockCol = 1
        Me.barNumbers.DockRow = 0
        Me.barNumbers.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
        Me.barNumbers.FloatLocation = New System.Drawing.Point(1235, 521)
        Me.barNumbers.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btn1), New DevExpress.XtraBars.LinkPersistInfo(Me.btn2), New DevExpress.XtraBars.LinkPersistInfo(Me.btn3), New DevExpress.XtraBars.LinkPersistInfo(Me.btn4), New DevExpress.XtraBars.LinkPersistInfo(Me.btn5), New DevExpress.XtraBars.LinkPersistInfo(Me.btn6), New DevExpress.XtraBars.LinkPersistInfo(Me.btn7), New DevExpress.XtraBars.LinkPersistInfo(Me.btn8), New DevExpress.XtraBars.LinkPersistInfo(Me.btn9), New DevExpress.XtraBars.LinkPersistInfo(Me.btn0), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDec), New DevExpress.XtraBars.LinkPersistInfo(Me.btnComma)})
        Me.barNumbers.Offset = 246
        Me.barNumbers.Text = "Numbers"
        '
        'btn1
        '
        Me.btn1.Caption = "1"
        Me.btn1.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn1.Id = 204
        Me.btn1.ImageOptions.Image = CType(resources.GetObject("btn1.ImageOptions.Image"), System.Drawing.Image)
        Me.btn1.Name = "btn1"
        '
        'btn2
        '
        Me.btn2.Caption = "2"
        Me.btn2.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn2.Id = 205
        Me.btn2.ImageOptions.Image = CType(resources.GetObject("btn2.ImageOptions.Image"), System.Drawing.Image)
        Me.btn2.Name = "btn2"
        '
        'btn3
        '
        Me.btn3.Caption = "3"
        Me.btn3.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn3.Id = 206
        Me.btn3.ImageOptions.Image = CType(resources.GetObject("btn3.ImageOptions.Image"), System.Drawing.Image)
        Me.btn3.Name = "btn3"
        '
        'btn4
        '
        Me.btn4.Caption = "4"
        Me.btn4.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn4.Id = 207
        Me.btn4.ImageOptions.Image = CType(resources.GetObject("btn4.ImageOptions.Image"), System.Drawing.Image)
        Me.btn4.Name = "btn4"
        '
        'btn5
        '
        Me.btn5.Caption = "5"
        Me.btn5.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn5.Id = 208
        Me.btn5.ImageOptions.Image = CType(resources.GetObject("btn5.ImageOptions.Image"), System.Drawing.Image)
        Me.btn5.Name = "btn5"
        '
        'btn6
        '
        Me.btn6.Caption = "6"
        Me.btn6.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn6.Id = 209
        Me.btn6.ImageOptions.Image = CType(resources.GetObject("btn6.ImageOptions.Image"), System.Drawing.Image)
        Me.btn6.Name = "btn6"
        '
        'btn7
        '
        Me.btn7.Caption = "7"
        Me.btn7.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn7.Id = 210
        Me.btn7.ImageOptions.Image = CType(resources.GetObject("btn7.ImageOptions.Image"), System.Drawing.Image)
        Me.btn7.Name = "btn7"
        '
        'btn8
        '
        Me.btn8.Caption = "8"
        Me.btn8.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn8.Id = 211
        Me.btn8.ImageOptions.Image = CType(resources.GetObject("btn8.ImageOptions.Image"), System.Drawing.Image)
        Me.btn8.Name = "btn8"
        '
        'btn9
        '
        Me.btn9.Caption = "9"
        Me.btn9.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn9.Id = 212
        Me.btn9.ImageOptions.Image = CType(resources.GetObject("btn9.ImageOptions.Image"), System.Drawing.Image)
        Me.btn9.Name = "btn9"
        '
        'btn0
        '
        Me.btn0.Caption = "0"
        Me.btn0.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btn0.Id = 213
        Me.btn0.ImageOptions.Image = CType(resources.GetObject("btn0.ImageOptions.Image"), System.Drawing.Image)
        Me.btn0.Name = "btn0"
        '
        'btnDec
        '
        Me.btnDec.Caption = "Decimal"
        Me.btnDec.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btnDec.Id = 214
        Me.btnDec.ImageOptions.Image = CType(resources.GetObject("btnDec.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDec.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDec.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDec.Name = "btnDec"
        '
        'btnComma
        '
        Me.btnComma.Caption = "Comma"
        Me.btnComma.CategoryGuid = New System.Guid("e60de71e-b16c-4c67-931e-c180e7100e64")
        Me.btnComma.Id = 215
        Me.btnComma.ImageOptions.Image = CType(resources.GetObject("btnComma.ImageOptions.Image"), System.Drawing.Image)
        Me.btnComma.Name = "btnComma"
        '
        'barTouchMode
        '
        Me.barTouchMode.BarName = "TouchMode"
        Me.barTouchMode.DockCol = 0
        Me.barTouchMode.DockRow = 0
        Me.barTouchMode.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
        Me.barTouchMode.FloatLocation = New System.Drawing.Point(1355, 261)
        Me.barTouchMode.FloatSize = New System.Drawing.Size(220, 39)
        Me.barTouchMode.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnEnter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSpace), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEscape), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectMulti)})
        Me.barTouchMode.Offset = 30
        Me.barTouchMode.Text = "TouchMode"
        '
        'btnEnter
        '
        Me.btnEnter.Caption = "Enter Key"
        Me.btnEnter.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnEnter.Id = 199
        Me.btnEnter.ImageOptions.Image = CType(resources.GetObject("btnEnter.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEnter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEnter.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEnter.Name = "btnEnter"
        '
        'btnSpace
        '
        Me.btnSpace.Caption = "Space Bar"
        Me.btnSpace.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnSpace.Id = 200
        Me.btnSpace.ImageOptions.Image = CType(resources.GetObject("btnSpace.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpace.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSpace.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSpace.Name = "btnSpace"
        '
        'btnEscape
        '
        Me.btnEscape.Caption = "Escape Key"
        Me.btnEscape.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnEscape.Id = 201
        Me.btnEscape.ImageOptions.Image = CType(resources.GetObject("btnEscape.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEscape.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnEscape.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEscape.Name = "btnEscape"
        '
        'btnSelectMulti
        '
        Me.btnSelectMulti.Caption = "Select Multiple Objects"
        Me.btnSelectMulti.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.btnSelectMulti.Id = 216
        Me.btnSelectMulti.ImageOptions.Image = CType(resources.GetObject("btnSelectMulti.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSelectMulti.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSelectMulti.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSelectMulti.Name = "btnSelectMulti"
        '
        'Bar6
        '
        Me.Bar6.BarName = "FileToolbar"
        Me.Bar6.DockCol = 0
        Me.Bar6.DockRow = 1
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNew), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMerge), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnErase)})
        Me.Bar6.Text = "FileToolbar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.PDSBarManager
        Me.barDockControlTop.Size = New System.Drawing.Size(2312, 85)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 1049)
        Me.barDockControlBottom.Manager = Me.PDSBarManager
        Me.barDockControlBottom.Size = New System.Drawing.Size(2312, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 85)
        Me.barDockControlLeft.Manager = Me.PDSBarManager
        Me.barDockControlLeft.Size = New System.Drawing.Size(44, 964)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(2269, 85)
        Me.barDockControlRight.Manager = Me.PDSBarManager
        Me.barDockControlRight.Size = New System.Drawing.Size(43, 964)
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.CategoryGuid = New System.Guid("27e395d1-3c1d-4e11-9942-089541ea2be1")
        Me.mnuHelp.Id = 8
        Me.mnuHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp)})
        Me.mnuHelp.Name = "mnuHelp"
        '
        'btnRefLines
        '
        Me.btnRefLines.Caption = "Reference Lines"
        Me.btnRefLines.CategoryGuid = New System.Guid("d7198230-34d2-40fc-97a2-365e4c49dc35")
        Me.btnRefLines.Id = 181
        Me.btnRefLines.ImageOptions.Image = CType(resources.GetObject("btnRefLines.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRefLines.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRefLines.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRefLines.Name = "btnRefLines"
        Me.btnRefLines.ShortcutKeyDisplayString = "RL"
        '
        'chkPan
        '
        Me.chkPan.Caption = "Pan"
        Me.chkPan.CategoryGuid = New System.Guid("3ba15601-b488-4720-abad-3326936bb3f1")
        Me.chkPan.Id = 217
        Me.chkPan.ImageOptions.Image = CType(resources.GetObject("chkPan.ImageOptions.Image"), System.Drawing.Image)
        Me.chkPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkPan.ItemAppearance.Normal.Options.UseFont = True
        Me.chkPan.Name = "chkPan"
        Me.chkPan.ShortcutKeyDisplayString = "ALT"
        '
        'btnSuperTips
        '
        Me.btnSuperTips.Caption = "Show Super Tooltips"
        Me.btnSuperTips.CategoryGuid = New System.Guid("19b617e5-8bdd-414e-beb2-138a4ed19fe3")
        Me.btnSuperTips.Id = 252
        Me.btnSuperTips.ImageOptions.Image = CType(resources.GetObject("btnSuperTips.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSuperTips.Name = "btnSuperTips"
        Me.btnSuperTips.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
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
        'frmPatterns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2312, 1078)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmPatterns.IconOptions.Icon"), System.Drawing.Icon)
        Me.IconOptions.Image = CType(resources.GetObject("frmPatterns.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "frmPatterns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PDSBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riCalcEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riCopyLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboLineType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
