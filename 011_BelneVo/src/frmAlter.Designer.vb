Partial Class frmAlter
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlter))
        Me.barStatus = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.sbStyleNum = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbBaseSize = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbClientName = New DevExpress.XtraBars.BarStaticItem()
        Me.btnOI = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLine = New DevExpress.XtraBars.BarStaticItem()
        Me.btnGX = New DevExpress.XtraBars.BarButtonItem()
        Me.lblMeasure = New DevExpress.XtraBars.BarStaticItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.riTextHeight = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.tabCharts = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBBraBustPt = New FocusedTextBox.FocusedTextBox()
        Me.txtBBraBustCir = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBBustMound = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBBustCurve = New FocusedTextBox.FocusedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBBustRadius = New FocusedTextBox.FocusedTextBox()
        Me.fraBraFit = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblBraBustCir = New System.Windows.Forms.Label()
        Me.txtBraBustPt = New FocusedTextBox.FocusedTextBox()
        Me.txtBraBustCir = New FocusedTextBox.FocusedTextBox()
        Me.lblBraBustPt = New System.Windows.Forms.Label()
        Me.txtBustMound = New FocusedTextBox.FocusedTextBox()
        Me.lblBustMound = New System.Windows.Forms.Label()
        Me.txtBustCurve = New FocusedTextBox.FocusedTextBox()
        Me.lblBustRadius = New System.Windows.Forms.Label()
        Me.lblBustCurve = New System.Windows.Forms.Label()
        Me.txtBustRadius = New FocusedTextBox.FocusedTextBox()
        Me.btnSaveBase = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBBSlope = New FocusedTextBox.FocusedTextBox()
        Me.txtBShWrist = New FocusedTextBox.FocusedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBWaist = New FocusedTextBox.FocusedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBBicep = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBCb = New FocusedTextBox.FocusedTextBox()
        Me.txtBHip = New FocusedTextBox.FocusedTextBox()
        Me.txtBNeck = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBChest = New FocusedTextBox.FocusedTextBox()
        Me.txtBBWidth = New FocusedTextBox.FocusedTextBox()
        Me.txtBCrotchLength = New FocusedTextBox.FocusedTextBox()
        Me.txtBHeight = New FocusedTextBox.FocusedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnSaveChart = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbBBraSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtBBustDepth = New FocusedTextBox.FocusedTextBox()
        Me.txtBBustPt = New FocusedTextBox.FocusedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBSlope = New FocusedTextBox.FocusedTextBox()
        Me.txtShWrist = New FocusedTextBox.FocusedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblChest = New System.Windows.Forms.Label()
        Me.txtWaist = New FocusedTextBox.FocusedTextBox()
        Me.lblWaist = New System.Windows.Forms.Label()
        Me.lblNeck = New System.Windows.Forms.Label()
        Me.txtBicep = New FocusedTextBox.FocusedTextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblCrotchLength = New System.Windows.Forms.Label()
        Me.txtCb = New FocusedTextBox.FocusedTextBox()
        Me.txtHip = New FocusedTextBox.FocusedTextBox()
        Me.txtNeck = New FocusedTextBox.FocusedTextBox()
        Me.lblBWidth = New System.Windows.Forms.Label()
        Me.lblCb = New System.Windows.Forms.Label()
        Me.lblBicep = New System.Windows.Forms.Label()
        Me.txtChest = New FocusedTextBox.FocusedTextBox()
        Me.txtBWidth = New FocusedTextBox.FocusedTextBox()
        Me.txtCrotchLength = New FocusedTextBox.FocusedTextBox()
        Me.txtHeight = New FocusedTextBox.FocusedTextBox()
        Me.lblHip = New System.Windows.Forms.Label()
        Me.fraBustFit = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbBraSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblBustDepth = New System.Windows.Forms.Label()
        Me.lblBraSize = New System.Windows.Forms.Label()
        Me.txtBustDepth = New FocusedTextBox.FocusedTextBox()
        Me.txtBustPt = New FocusedTextBox.FocusedTextBox()
        Me.lblBustPt = New System.Windows.Forms.Label()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLabels = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGrade = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReset = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowTags = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCacel = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnConstPts = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovePt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFlipNotch = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.cboTextHeight = New DevExpress.XtraBars.BarEditItem()
        Me.ricboTextHeight = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTextHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        Me.tabCharts.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.fraBraFit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBraFit.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.cmbBBraSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.fraBustFit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBustFit.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricboTextHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barStatus
        '
        Me.barStatus.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.barStatus.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("StatusBar", New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f"))})
        Me.barStatus.Controller = Me.BarAndDockingController1
        Me.barStatus.DockControls.Add(Me.barDockControlTop)
        Me.barStatus.DockControls.Add(Me.barDockControlBottom)
        Me.barStatus.DockControls.Add(Me.barDockControlLeft)
        Me.barStatus.DockControls.Add(Me.barDockControlRight)
        Me.barStatus.Form = Me
        Me.barStatus.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbStyleNum, Me.sbBaseSize, Me.BarStaticItem2, Me.btnOI, Me.lblMeasure, Me.btnLine, Me.btnGX, Me.sbClientName, Me.BarStaticItem3})
        Me.barStatus.MaxItemId = 40
        Me.barStatus.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riTextHeight})
        Me.barStatus.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStyleNum), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.sbBaseSize), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.sbClientName), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOI), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLine), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGX), New DevExpress.XtraBars.LinkPersistInfo(Me.lblMeasure)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'sbStyleNum
        '
        Me.sbStyleNum.Caption = "Style Number:"
        Me.sbStyleNum.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbStyleNum.Id = 15
        Me.sbStyleNum.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbStyleNum.ItemAppearance.Normal.Options.UseFont = True
        Me.sbStyleNum.Name = "sbStyleNum"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "        "
        Me.BarStaticItem2.Id = 19
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'sbBaseSize
        '
        Me.sbBaseSize.Caption = "Base Size:"
        Me.sbBaseSize.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbBaseSize.Id = 16
        Me.sbBaseSize.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.sbBaseSize.ItemAppearance.Normal.Options.UseFont = True
        Me.sbBaseSize.Name = "sbBaseSize"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "               "
        Me.BarStaticItem3.Id = 36
        Me.BarStaticItem3.Name = "BarStaticItem3"
        '
        'sbClientName
        '
        Me.sbClientName.Caption = "Client:"
        Me.sbClientName.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbClientName.Id = 35
        Me.sbClientName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.sbClientName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbClientName.Name = "sbClientName"
        '
        'btnOI
        '
        Me.btnOI.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnOI.Caption = "OI"
        Me.btnOI.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.btnOI.Id = 26
        Me.btnOI.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOI.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOI.Name = "btnOI"
        '
        'btnLine
        '
        Me.btnLine.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnLine.Caption = "Line"
        Me.btnLine.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.btnLine.Id = 29
        Me.btnLine.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLine.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLine.Name = "btnLine"
        '
        'btnGX
        '
        Me.btnGX.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.btnGX.Caption = "GX"
        Me.btnGX.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.btnGX.Id = 30
        Me.btnGX.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGX.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGX.Name = "btnGX"
        '
        'lblMeasure
        '
        Me.lblMeasure.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblMeasure.Caption = "               "
        Me.lblMeasure.Id = 28
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.Light
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 98)
        Me.barDockControlTop.Manager = Me.barStatus
        Me.barDockControlTop.Size = New System.Drawing.Size(1520, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 771)
        Me.barDockControlBottom.Manager = Me.barStatus
        Me.barDockControlBottom.Size = New System.Drawing.Size(1520, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 98)
        Me.barDockControlLeft.Manager = Me.barStatus
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 673)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1520, 98)
        Me.barDockControlRight.Manager = Me.barStatus
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 673)
        '
        'riTextHeight
        '
        Me.riTextHeight.AutoHeight = False
        Me.riTextHeight.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riTextHeight.Name = "riTextHeight"
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(0, 0)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(1512, 608)
        Me.CAD1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabAll, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 98)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1520, 673)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(3, 18)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(1514, 652)
        Me.tabAll.TabIndex = 24
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabCharts})
        '
        'tabStyle
        '
        Me.tabStyle.Controls.Add(Me.CAD1)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(1512, 608)
        Me.tabStyle.Text = "Style"
        '
        'tabCharts
        '
        Me.tabCharts.Controls.Add(Me.GroupControl2)
        Me.tabCharts.ImageOptions.Image = CType(resources.GetObject("tabCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCharts.Name = "tabCharts"
        Me.tabCharts.Size = New System.Drawing.Size(1512, 608)
        Me.tabCharts.Text = "Measurement Chart"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1512, 608)
        Me.GroupControl2.TabIndex = 16
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl2.Controls.Add(Me.fraBraFit)
        Me.XtraScrollableControl2.Controls.Add(Me.btnSaveBase)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl4)
        Me.XtraScrollableControl2.Controls.Add(Me.btnSaveChart)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl3)
        Me.XtraScrollableControl2.Controls.Add(Me.fraBustFit)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1508, 584)
        Me.XtraScrollableControl2.TabIndex = 699
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Location = New System.Drawing.Point(958, 215)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(248, 191)
        Me.GroupControl1.TabIndex = 701
        Me.GroupControl1.Text = "Bra Fit - Optional"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.Label1)
        Me.XtraScrollableControl5.Controls.Add(Me.txtBBraBustPt)
        Me.XtraScrollableControl5.Controls.Add(Me.txtBBraBustCir)
        Me.XtraScrollableControl5.Controls.Add(Me.Label3)
        Me.XtraScrollableControl5.Controls.Add(Me.txtBBustMound)
        Me.XtraScrollableControl5.Controls.Add(Me.Label4)
        Me.XtraScrollableControl5.Controls.Add(Me.txtBBustCurve)
        Me.XtraScrollableControl5.Controls.Add(Me.Label6)
        Me.XtraScrollableControl5.Controls.Add(Me.Label7)
        Me.XtraScrollableControl5.Controls.Add(Me.txtBBustRadius)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(244, 164)
        Me.XtraScrollableControl5.TabIndex = 121
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Bra Bust Circum:"
        '
        'txtBBraBustPt
        '
        Me.txtBBraBustPt.CharacterOnly = False
        Me.txtBBraBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBraBustPt.EnterKey = True
        Me.txtBBraBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBraBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBBraBustPt.Location = New System.Drawing.Point(160, 37)
        Me.txtBBraBustPt.Mandatory = False
        Me.txtBBraBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBraBustPt.Name = "txtBBraBustPt"
        Me.txtBBraBustPt.NumericOnly = True
        Me.txtBBraBustPt.ReplaceApostrophe = False
        Me.txtBBraBustPt.ReplaceChar = False
        Me.txtBBraBustPt.ReplacePeriod = False
        Me.txtBBraBustPt.SelectAllText = False
        Me.txtBBraBustPt.Size = New System.Drawing.Size(59, 23)
        Me.txtBBraBustPt.TabIndex = 16
        Me.txtBBraBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBBraBustCir
        '
        Me.txtBBraBustCir.CharacterOnly = False
        Me.txtBBraBustCir.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBraBustCir.EnterKey = True
        Me.txtBBraBustCir.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBraBustCir.ForeColor = System.Drawing.Color.Black
        Me.txtBBraBustCir.Location = New System.Drawing.Point(160, 11)
        Me.txtBBraBustCir.Mandatory = False
        Me.txtBBraBustCir.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBraBustCir.Name = "txtBBraBustCir"
        Me.txtBBraBustCir.NumericOnly = True
        Me.txtBBraBustCir.ReplaceApostrophe = False
        Me.txtBBraBustCir.ReplaceChar = False
        Me.txtBBraBustCir.ReplacePeriod = False
        Me.txtBBraBustCir.SelectAllText = False
        Me.txtBBraBustCir.Size = New System.Drawing.Size(59, 23)
        Me.txtBBraBustCir.TabIndex = 15
        Me.txtBBraBustCir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Bra Bust Pt:"
        '
        'txtBBustMound
        '
        Me.txtBBustMound.CharacterOnly = False
        Me.txtBBustMound.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBustMound.EnterKey = True
        Me.txtBBustMound.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBustMound.ForeColor = System.Drawing.Color.Black
        Me.txtBBustMound.Location = New System.Drawing.Point(160, 63)
        Me.txtBBustMound.Mandatory = False
        Me.txtBBustMound.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBustMound.Name = "txtBBustMound"
        Me.txtBBustMound.NumericOnly = True
        Me.txtBBustMound.ReplaceApostrophe = False
        Me.txtBBustMound.ReplaceChar = False
        Me.txtBBustMound.ReplacePeriod = False
        Me.txtBBustMound.SelectAllText = False
        Me.txtBBustMound.Size = New System.Drawing.Size(59, 23)
        Me.txtBBustMound.TabIndex = 17
        Me.txtBBustMound.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Bust Mound:"
        '
        'txtBBustCurve
        '
        Me.txtBBustCurve.CharacterOnly = False
        Me.txtBBustCurve.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBustCurve.EnterKey = True
        Me.txtBBustCurve.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBustCurve.ForeColor = System.Drawing.Color.Black
        Me.txtBBustCurve.Location = New System.Drawing.Point(160, 90)
        Me.txtBBustCurve.Mandatory = False
        Me.txtBBustCurve.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBustCurve.Name = "txtBBustCurve"
        Me.txtBBustCurve.NumericOnly = True
        Me.txtBBustCurve.ReplaceApostrophe = False
        Me.txtBBustCurve.ReplaceChar = False
        Me.txtBBustCurve.ReplacePeriod = False
        Me.txtBBustCurve.SelectAllText = False
        Me.txtBBustCurve.Size = New System.Drawing.Size(59, 23)
        Me.txtBBustCurve.TabIndex = 18
        Me.txtBBustCurve.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 16)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Bust Radius:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(8, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "Bust Curve:"
        '
        'txtBBustRadius
        '
        Me.txtBBustRadius.CharacterOnly = False
        Me.txtBBustRadius.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBustRadius.EnterKey = True
        Me.txtBBustRadius.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBustRadius.ForeColor = System.Drawing.Color.Black
        Me.txtBBustRadius.Location = New System.Drawing.Point(160, 117)
        Me.txtBBustRadius.Mandatory = False
        Me.txtBBustRadius.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBustRadius.Name = "txtBBustRadius"
        Me.txtBBustRadius.NumericOnly = True
        Me.txtBBustRadius.ReplaceApostrophe = False
        Me.txtBBustRadius.ReplaceChar = False
        Me.txtBBustRadius.ReplacePeriod = False
        Me.txtBBustRadius.SelectAllText = False
        Me.txtBBustRadius.Size = New System.Drawing.Size(59, 23)
        Me.txtBBustRadius.TabIndex = 19
        Me.txtBBustRadius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fraBraFit
        '
        Me.fraBraFit.Appearance.BackColor = System.Drawing.Color.White
        Me.fraBraFit.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBraFit.Appearance.Options.UseBackColor = True
        Me.fraBraFit.Appearance.Options.UseFont = True
        Me.fraBraFit.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBraFit.AppearanceCaption.Options.UseFont = True
        Me.fraBraFit.Controls.Add(Me.XtraScrollableControl4)
        Me.fraBraFit.Location = New System.Drawing.Point(351, 215)
        Me.fraBraFit.Name = "fraBraFit"
        Me.fraBraFit.Size = New System.Drawing.Size(252, 191)
        Me.fraBraFit.TabIndex = 129
        Me.fraBraFit.Text = "Bra Fit - Optional"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.lblBraBustCir)
        Me.XtraScrollableControl4.Controls.Add(Me.txtBraBustPt)
        Me.XtraScrollableControl4.Controls.Add(Me.txtBraBustCir)
        Me.XtraScrollableControl4.Controls.Add(Me.lblBraBustPt)
        Me.XtraScrollableControl4.Controls.Add(Me.txtBustMound)
        Me.XtraScrollableControl4.Controls.Add(Me.lblBustMound)
        Me.XtraScrollableControl4.Controls.Add(Me.txtBustCurve)
        Me.XtraScrollableControl4.Controls.Add(Me.lblBustRadius)
        Me.XtraScrollableControl4.Controls.Add(Me.lblBustCurve)
        Me.XtraScrollableControl4.Controls.Add(Me.txtBustRadius)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(248, 164)
        Me.XtraScrollableControl4.TabIndex = 121
        '
        'lblBraBustCir
        '
        Me.lblBraBustCir.AutoSize = True
        Me.lblBraBustCir.BackColor = System.Drawing.Color.Transparent
        Me.lblBraBustCir.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBraBustCir.ForeColor = System.Drawing.Color.Black
        Me.lblBraBustCir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraBustCir.Location = New System.Drawing.Point(15, 18)
        Me.lblBraBustCir.Name = "lblBraBustCir"
        Me.lblBraBustCir.Size = New System.Drawing.Size(117, 16)
        Me.lblBraBustCir.TabIndex = 123
        Me.lblBraBustCir.Text = "Bra Bust Circum:"
        '
        'txtBraBustPt
        '
        Me.txtBraBustPt.CharacterOnly = False
        Me.txtBraBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBraBustPt.EnterKey = True
        Me.txtBraBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBraBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBraBustPt.Location = New System.Drawing.Point(157, 42)
        Me.txtBraBustPt.Mandatory = False
        Me.txtBraBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBraBustPt.Name = "txtBraBustPt"
        Me.txtBraBustPt.NumericOnly = True
        Me.txtBraBustPt.ReplaceApostrophe = False
        Me.txtBraBustPt.ReplaceChar = False
        Me.txtBraBustPt.ReplacePeriod = False
        Me.txtBraBustPt.SelectAllText = False
        Me.txtBraBustPt.Size = New System.Drawing.Size(64, 23)
        Me.txtBraBustPt.TabIndex = 16
        Me.txtBraBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBraBustCir
        '
        Me.txtBraBustCir.CharacterOnly = False
        Me.txtBraBustCir.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBraBustCir.EnterKey = True
        Me.txtBraBustCir.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBraBustCir.ForeColor = System.Drawing.Color.Black
        Me.txtBraBustCir.Location = New System.Drawing.Point(157, 16)
        Me.txtBraBustCir.Mandatory = False
        Me.txtBraBustCir.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBraBustCir.Name = "txtBraBustCir"
        Me.txtBraBustCir.NumericOnly = True
        Me.txtBraBustCir.ReplaceApostrophe = False
        Me.txtBraBustCir.ReplaceChar = False
        Me.txtBraBustCir.ReplacePeriod = False
        Me.txtBraBustCir.SelectAllText = False
        Me.txtBraBustCir.Size = New System.Drawing.Size(64, 23)
        Me.txtBraBustCir.TabIndex = 15
        Me.txtBraBustCir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBraBustPt
        '
        Me.lblBraBustPt.AutoSize = True
        Me.lblBraBustPt.BackColor = System.Drawing.Color.Transparent
        Me.lblBraBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBraBustPt.ForeColor = System.Drawing.Color.Black
        Me.lblBraBustPt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraBustPt.Location = New System.Drawing.Point(15, 44)
        Me.lblBraBustPt.Name = "lblBraBustPt"
        Me.lblBraBustPt.Size = New System.Drawing.Size(87, 16)
        Me.lblBraBustPt.TabIndex = 132
        Me.lblBraBustPt.Text = "Bra Bust Pt:"
        '
        'txtBustMound
        '
        Me.txtBustMound.CharacterOnly = False
        Me.txtBustMound.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustMound.EnterKey = True
        Me.txtBustMound.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustMound.ForeColor = System.Drawing.Color.Black
        Me.txtBustMound.Location = New System.Drawing.Point(157, 68)
        Me.txtBustMound.Mandatory = False
        Me.txtBustMound.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustMound.Name = "txtBustMound"
        Me.txtBustMound.NumericOnly = True
        Me.txtBustMound.ReplaceApostrophe = False
        Me.txtBustMound.ReplaceChar = False
        Me.txtBustMound.ReplacePeriod = False
        Me.txtBustMound.SelectAllText = False
        Me.txtBustMound.Size = New System.Drawing.Size(64, 23)
        Me.txtBustMound.TabIndex = 17
        Me.txtBustMound.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBustMound
        '
        Me.lblBustMound.AutoSize = True
        Me.lblBustMound.BackColor = System.Drawing.Color.Transparent
        Me.lblBustMound.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustMound.ForeColor = System.Drawing.Color.Black
        Me.lblBustMound.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustMound.Location = New System.Drawing.Point(15, 68)
        Me.lblBustMound.Name = "lblBustMound"
        Me.lblBustMound.Size = New System.Drawing.Size(90, 16)
        Me.lblBustMound.TabIndex = 126
        Me.lblBustMound.Text = "Bust Mound:"
        '
        'txtBustCurve
        '
        Me.txtBustCurve.CharacterOnly = False
        Me.txtBustCurve.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustCurve.EnterKey = True
        Me.txtBustCurve.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustCurve.ForeColor = System.Drawing.Color.Black
        Me.txtBustCurve.Location = New System.Drawing.Point(157, 95)
        Me.txtBustCurve.Mandatory = False
        Me.txtBustCurve.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustCurve.Name = "txtBustCurve"
        Me.txtBustCurve.NumericOnly = True
        Me.txtBustCurve.ReplaceApostrophe = False
        Me.txtBustCurve.ReplaceChar = False
        Me.txtBustCurve.ReplacePeriod = False
        Me.txtBustCurve.SelectAllText = False
        Me.txtBustCurve.Size = New System.Drawing.Size(64, 23)
        Me.txtBustCurve.TabIndex = 18
        Me.txtBustCurve.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBustRadius
        '
        Me.lblBustRadius.AutoSize = True
        Me.lblBustRadius.BackColor = System.Drawing.Color.Transparent
        Me.lblBustRadius.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustRadius.ForeColor = System.Drawing.Color.Black
        Me.lblBustRadius.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustRadius.Location = New System.Drawing.Point(15, 122)
        Me.lblBustRadius.Name = "lblBustRadius"
        Me.lblBustRadius.Size = New System.Drawing.Size(89, 16)
        Me.lblBustRadius.TabIndex = 113
        Me.lblBustRadius.Text = "Bust Radius:"
        '
        'lblBustCurve
        '
        Me.lblBustCurve.AutoSize = True
        Me.lblBustCurve.BackColor = System.Drawing.Color.Transparent
        Me.lblBustCurve.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustCurve.ForeColor = System.Drawing.Color.Black
        Me.lblBustCurve.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustCurve.Location = New System.Drawing.Point(15, 95)
        Me.lblBustCurve.Name = "lblBustCurve"
        Me.lblBustCurve.Size = New System.Drawing.Size(85, 16)
        Me.lblBustCurve.TabIndex = 129
        Me.lblBustCurve.Text = "Bust Curve:"
        '
        'txtBustRadius
        '
        Me.txtBustRadius.CharacterOnly = False
        Me.txtBustRadius.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustRadius.EnterKey = True
        Me.txtBustRadius.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustRadius.ForeColor = System.Drawing.Color.Black
        Me.txtBustRadius.Location = New System.Drawing.Point(157, 122)
        Me.txtBustRadius.Mandatory = False
        Me.txtBustRadius.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustRadius.Name = "txtBustRadius"
        Me.txtBustRadius.NumericOnly = True
        Me.txtBustRadius.ReplaceApostrophe = False
        Me.txtBustRadius.ReplaceChar = False
        Me.txtBustRadius.ReplacePeriod = False
        Me.txtBustRadius.SelectAllText = False
        Me.txtBustRadius.Size = New System.Drawing.Size(64, 23)
        Me.txtBustRadius.TabIndex = 19
        Me.txtBustRadius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSaveBase
        '
        Me.btnSaveBase.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBase.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveBase.Appearance.Options.UseBackColor = True
        Me.btnSaveBase.Appearance.Options.UseFont = True
        Me.btnSaveBase.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveBase.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSaveBase.AppearanceHovered.Options.UseFont = True
        Me.btnSaveBase.AppearanceHovered.Options.UseForeColor = True
        Me.btnSaveBase.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveBase.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSaveBase.AppearancePressed.Options.UseFont = True
        Me.btnSaveBase.AppearancePressed.Options.UseForeColor = True
        Me.btnSaveBase.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSaveBase.ImageOptions.Image = CType(resources.GetObject("btnSaveBase.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveBase.Location = New System.Drawing.Point(665, 3)
        Me.btnSaveBase.Name = "btnSaveBase"
        Me.btnSaveBase.Size = New System.Drawing.Size(210, 48)
        Me.btnSaveBase.TabIndex = 702
        Me.btnSaveBase.Text = "Save Base Chart"
        '
        'GroupControl4
        '
        Me.GroupControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl4.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.Appearance.Options.UseBackColor = True
        Me.GroupControl4.Appearance.Options.UseFont = True
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl6)
        Me.GroupControl4.Location = New System.Drawing.Point(665, 57)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(273, 349)
        Me.GroupControl4.TabIndex = 699
        Me.GroupControl4.Text = "Base Measurements"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.Label8)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBBSlope)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBShWrist)
        Me.XtraScrollableControl6.Controls.Add(Me.Label9)
        Me.XtraScrollableControl6.Controls.Add(Me.Label10)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBWaist)
        Me.XtraScrollableControl6.Controls.Add(Me.Label11)
        Me.XtraScrollableControl6.Controls.Add(Me.Label12)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBBicep)
        Me.XtraScrollableControl6.Controls.Add(Me.Label13)
        Me.XtraScrollableControl6.Controls.Add(Me.Label14)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBCb)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBHip)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBNeck)
        Me.XtraScrollableControl6.Controls.Add(Me.Label15)
        Me.XtraScrollableControl6.Controls.Add(Me.Label16)
        Me.XtraScrollableControl6.Controls.Add(Me.Label17)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBChest)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBBWidth)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBCrotchLength)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBHeight)
        Me.XtraScrollableControl6.Controls.Add(Me.Label18)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(269, 322)
        Me.XtraScrollableControl6.TabIndex = 121
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(16, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 16)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Back Shoulder Slope:"
        '
        'txtBBSlope
        '
        Me.txtBBSlope.CharacterOnly = False
        Me.txtBBSlope.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBSlope.EnterKey = True
        Me.txtBBSlope.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBSlope.ForeColor = System.Drawing.Color.Black
        Me.txtBBSlope.Location = New System.Drawing.Point(198, 95)
        Me.txtBBSlope.Mandatory = False
        Me.txtBBSlope.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBSlope.Name = "txtBBSlope"
        Me.txtBBSlope.NumericOnly = True
        Me.txtBBSlope.ReplaceApostrophe = False
        Me.txtBBSlope.ReplaceChar = False
        Me.txtBBSlope.ReplacePeriod = False
        Me.txtBBSlope.SelectAllText = False
        Me.txtBBSlope.Size = New System.Drawing.Size(55, 23)
        Me.txtBBSlope.TabIndex = 3
        Me.txtBBSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBShWrist
        '
        Me.txtBShWrist.CharacterOnly = False
        Me.txtBShWrist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBShWrist.EnterKey = True
        Me.txtBShWrist.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBShWrist.ForeColor = System.Drawing.Color.Black
        Me.txtBShWrist.Location = New System.Drawing.Point(198, 228)
        Me.txtBShWrist.Mandatory = False
        Me.txtBShWrist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBShWrist.Name = "txtBShWrist"
        Me.txtBShWrist.NumericOnly = True
        Me.txtBShWrist.ReplaceApostrophe = False
        Me.txtBShWrist.ReplaceChar = False
        Me.txtBShWrist.ReplacePeriod = False
        Me.txtBShWrist.SelectAllText = False
        Me.txtBShWrist.Size = New System.Drawing.Size(55, 23)
        Me.txtBShWrist.TabIndex = 8
        Me.txtBShWrist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(16, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "Shoulder to Wrist:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(16, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 16)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Chest Circumference:"
        '
        'txtBWaist
        '
        Me.txtBWaist.CharacterOnly = False
        Me.txtBWaist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBWaist.EnterKey = True
        Me.txtBWaist.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBWaist.ForeColor = System.Drawing.Color.Black
        Me.txtBWaist.Location = New System.Drawing.Point(198, 148)
        Me.txtBWaist.Mandatory = False
        Me.txtBWaist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBWaist.Name = "txtBWaist"
        Me.txtBWaist.NumericOnly = True
        Me.txtBWaist.ReplaceApostrophe = False
        Me.txtBWaist.ReplaceChar = False
        Me.txtBWaist.ReplacePeriod = False
        Me.txtBWaist.SelectAllText = False
        Me.txtBWaist.Size = New System.Drawing.Size(55, 23)
        Me.txtBWaist.TabIndex = 5
        Me.txtBWaist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(16, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 16)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Natural Waist:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(16, 122)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 16)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "Neck Circumference:"
        '
        'txtBBicep
        '
        Me.txtBBicep.CharacterOnly = False
        Me.txtBBicep.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBicep.EnterKey = True
        Me.txtBBicep.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBicep.ForeColor = System.Drawing.Color.Black
        Me.txtBBicep.Location = New System.Drawing.Point(198, 254)
        Me.txtBBicep.Mandatory = False
        Me.txtBBicep.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBicep.Name = "txtBBicep"
        Me.txtBBicep.NumericOnly = True
        Me.txtBBicep.ReplaceApostrophe = False
        Me.txtBBicep.ReplaceChar = False
        Me.txtBBicep.ReplacePeriod = False
        Me.txtBBicep.SelectAllText = False
        Me.txtBBicep.Size = New System.Drawing.Size(55, 23)
        Me.txtBBicep.TabIndex = 10
        Me.txtBBicep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(16, 279)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Height:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(16, 201)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 16)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "Crotch Length:"
        '
        'txtBCb
        '
        Me.txtBCb.CharacterOnly = False
        Me.txtBCb.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBCb.EnterKey = True
        Me.txtBCb.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBCb.ForeColor = System.Drawing.Color.Black
        Me.txtBCb.Location = New System.Drawing.Point(198, 39)
        Me.txtBCb.Mandatory = False
        Me.txtBCb.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBCb.Name = "txtBCb"
        Me.txtBCb.NumericOnly = True
        Me.txtBCb.ReplaceApostrophe = False
        Me.txtBCb.ReplaceChar = False
        Me.txtBCb.ReplacePeriod = False
        Me.txtBCb.SelectAllText = False
        Me.txtBCb.Size = New System.Drawing.Size(55, 23)
        Me.txtBCb.TabIndex = 2
        Me.txtBCb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBHip
        '
        Me.txtBHip.CharacterOnly = False
        Me.txtBHip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBHip.EnterKey = True
        Me.txtBHip.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBHip.ForeColor = System.Drawing.Color.Black
        Me.txtBHip.Location = New System.Drawing.Point(198, 174)
        Me.txtBHip.Mandatory = False
        Me.txtBHip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBHip.Name = "txtBHip"
        Me.txtBHip.NumericOnly = True
        Me.txtBHip.ReplaceApostrophe = False
        Me.txtBHip.ReplaceChar = False
        Me.txtBHip.ReplacePeriod = False
        Me.txtBHip.SelectAllText = False
        Me.txtBHip.Size = New System.Drawing.Size(55, 23)
        Me.txtBHip.TabIndex = 6
        Me.txtBHip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBNeck
        '
        Me.txtBNeck.CharacterOnly = False
        Me.txtBNeck.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBNeck.EnterKey = True
        Me.txtBNeck.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBNeck.ForeColor = System.Drawing.Color.Black
        Me.txtBNeck.Location = New System.Drawing.Point(198, 122)
        Me.txtBNeck.Mandatory = False
        Me.txtBNeck.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBNeck.Name = "txtBNeck"
        Me.txtBNeck.NumericOnly = True
        Me.txtBNeck.ReplaceApostrophe = False
        Me.txtBNeck.ReplaceChar = False
        Me.txtBNeck.ReplacePeriod = False
        Me.txtBNeck.SelectAllText = False
        Me.txtBNeck.Size = New System.Drawing.Size(55, 23)
        Me.txtBNeck.TabIndex = 4
        Me.txtBNeck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(16, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(149, 16)
        Me.Label15.TabIndex = 69
        Me.Label15.Text = "Back Shoulder Width:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(16, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(143, 16)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "Center Back Length:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(16, 254)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 16)
        Me.Label17.TabIndex = 108
        Me.Label17.Text = "Bicep Circumference:"
        '
        'txtBChest
        '
        Me.txtBChest.CharacterOnly = False
        Me.txtBChest.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBChest.EnterKey = True
        Me.txtBChest.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBChest.ForeColor = System.Drawing.Color.Black
        Me.txtBChest.Location = New System.Drawing.Point(198, 12)
        Me.txtBChest.Mandatory = False
        Me.txtBChest.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBChest.Name = "txtBChest"
        Me.txtBChest.NumericOnly = True
        Me.txtBChest.ReplaceApostrophe = False
        Me.txtBChest.ReplaceChar = False
        Me.txtBChest.ReplacePeriod = False
        Me.txtBChest.SelectAllText = False
        Me.txtBChest.Size = New System.Drawing.Size(55, 23)
        Me.txtBChest.TabIndex = 1
        Me.txtBChest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBBWidth
        '
        Me.txtBBWidth.CharacterOnly = False
        Me.txtBBWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBWidth.EnterKey = True
        Me.txtBBWidth.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBWidth.ForeColor = System.Drawing.Color.Black
        Me.txtBBWidth.Location = New System.Drawing.Point(198, 68)
        Me.txtBBWidth.Mandatory = False
        Me.txtBBWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBWidth.Name = "txtBBWidth"
        Me.txtBBWidth.NumericOnly = True
        Me.txtBBWidth.ReplaceApostrophe = False
        Me.txtBBWidth.ReplaceChar = False
        Me.txtBBWidth.ReplacePeriod = False
        Me.txtBBWidth.SelectAllText = False
        Me.txtBBWidth.Size = New System.Drawing.Size(55, 23)
        Me.txtBBWidth.TabIndex = 3
        Me.txtBBWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBCrotchLength
        '
        Me.txtBCrotchLength.AcceptsReturn = True
        Me.txtBCrotchLength.CharacterOnly = False
        Me.txtBCrotchLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBCrotchLength.EnterKey = True
        Me.txtBCrotchLength.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.txtBCrotchLength.Location = New System.Drawing.Point(198, 201)
        Me.txtBCrotchLength.Mandatory = False
        Me.txtBCrotchLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBCrotchLength.Name = "txtBCrotchLength"
        Me.txtBCrotchLength.NumericOnly = True
        Me.txtBCrotchLength.ReplaceApostrophe = False
        Me.txtBCrotchLength.ReplaceChar = False
        Me.txtBCrotchLength.ReplacePeriod = False
        Me.txtBCrotchLength.SelectAllText = False
        Me.txtBCrotchLength.Size = New System.Drawing.Size(55, 23)
        Me.txtBCrotchLength.TabIndex = 7
        Me.txtBCrotchLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBHeight
        '
        Me.txtBHeight.CharacterOnly = False
        Me.txtBHeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBHeight.EnterKey = True
        Me.txtBHeight.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBHeight.ForeColor = System.Drawing.Color.Black
        Me.txtBHeight.Location = New System.Drawing.Point(198, 281)
        Me.txtBHeight.Mandatory = False
        Me.txtBHeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBHeight.Name = "txtBHeight"
        Me.txtBHeight.NumericOnly = True
        Me.txtBHeight.ReplaceApostrophe = False
        Me.txtBHeight.ReplaceChar = False
        Me.txtBHeight.ReplacePeriod = False
        Me.txtBHeight.SelectAllText = False
        Me.txtBHeight.Size = New System.Drawing.Size(55, 23)
        Me.txtBHeight.TabIndex = 11
        Me.txtBHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(16, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 16)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Hip Circumference:"
        '
        'btnSaveChart
        '
        Me.btnSaveChart.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveChart.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveChart.Appearance.Options.UseBackColor = True
        Me.btnSaveChart.Appearance.Options.UseFont = True
        Me.btnSaveChart.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveChart.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSaveChart.AppearanceHovered.Options.UseFont = True
        Me.btnSaveChart.AppearanceHovered.Options.UseForeColor = True
        Me.btnSaveChart.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSaveChart.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSaveChart.AppearancePressed.Options.UseFont = True
        Me.btnSaveChart.AppearancePressed.Options.UseForeColor = True
        Me.btnSaveChart.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSaveChart.ImageOptions.Image = CType(resources.GetObject("btnSaveChart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveChart.Location = New System.Drawing.Point(32, 1)
        Me.btnSaveChart.Name = "btnSaveChart"
        Me.btnSaveChart.Size = New System.Drawing.Size(208, 50)
        Me.btnSaveChart.TabIndex = 698
        Me.btnSaveChart.Text = "Save Client Chart"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl5.Location = New System.Drawing.Point(960, 57)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(246, 143)
        Me.GroupControl5.TabIndex = 700
        Me.GroupControl5.Text = "Bust"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Controls.Add(Me.cmbBBraSize)
        Me.XtraScrollableControl7.Controls.Add(Me.Label19)
        Me.XtraScrollableControl7.Controls.Add(Me.Label20)
        Me.XtraScrollableControl7.Controls.Add(Me.txtBBustDepth)
        Me.XtraScrollableControl7.Controls.Add(Me.txtBBustPt)
        Me.XtraScrollableControl7.Controls.Add(Me.Label21)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(242, 116)
        Me.XtraScrollableControl7.TabIndex = 121
        '
        'cmbBBraSize
        '
        Me.cmbBBraSize.Location = New System.Drawing.Point(158, 68)
        Me.cmbBBraSize.Name = "cmbBBraSize"
        Me.cmbBBraSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbBBraSize.Properties.Appearance.Options.UseFont = True
        Me.cmbBBraSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbBBraSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBBraSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBBraSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBBraSize.Size = New System.Drawing.Size(59, 22)
        Me.cmbBBraSize.TabIndex = 14
        Me.cmbBBraSize.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(14, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 16)
        Me.Label19.TabIndex = 135
        Me.Label19.Text = "Bust Depth:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(14, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 16)
        Me.Label20.TabIndex = 75
        Me.Label20.Text = "Bra Cup Size:"
        '
        'txtBBustDepth
        '
        Me.txtBBustDepth.CharacterOnly = False
        Me.txtBBustDepth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBustDepth.EnterKey = True
        Me.txtBBustDepth.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBustDepth.ForeColor = System.Drawing.Color.Black
        Me.txtBBustDepth.Location = New System.Drawing.Point(158, 12)
        Me.txtBBustDepth.Mandatory = False
        Me.txtBBustDepth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBustDepth.Name = "txtBBustDepth"
        Me.txtBBustDepth.NumericOnly = True
        Me.txtBBustDepth.ReplaceApostrophe = False
        Me.txtBBustDepth.ReplaceChar = False
        Me.txtBBustDepth.ReplacePeriod = False
        Me.txtBBustDepth.SelectAllText = False
        Me.txtBBustDepth.Size = New System.Drawing.Size(59, 23)
        Me.txtBBustDepth.TabIndex = 12
        Me.txtBBustDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBBustPt
        '
        Me.txtBBustPt.CharacterOnly = False
        Me.txtBBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBBustPt.EnterKey = True
        Me.txtBBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBBustPt.Location = New System.Drawing.Point(158, 39)
        Me.txtBBustPt.Mandatory = False
        Me.txtBBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBBustPt.Name = "txtBBustPt"
        Me.txtBBustPt.NumericOnly = True
        Me.txtBBustPt.ReplaceApostrophe = False
        Me.txtBBustPt.ReplaceChar = False
        Me.txtBBustPt.ReplacePeriod = False
        Me.txtBBustPt.SelectAllText = False
        Me.txtBBustPt.Size = New System.Drawing.Size(59, 23)
        Me.txtBBustPt.TabIndex = 13
        Me.txtBBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(14, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 16)
        Me.Label21.TabIndex = 138
        Me.Label21.Text = "Bust Pt:"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(32, 57)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(297, 349)
        Me.GroupControl3.TabIndex = 127
        Me.GroupControl3.Text = "Client Measurements"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.Label2)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBSlope)
        Me.XtraScrollableControl1.Controls.Add(Me.txtShWrist)
        Me.XtraScrollableControl1.Controls.Add(Me.Label5)
        Me.XtraScrollableControl1.Controls.Add(Me.lblChest)
        Me.XtraScrollableControl1.Controls.Add(Me.txtWaist)
        Me.XtraScrollableControl1.Controls.Add(Me.lblWaist)
        Me.XtraScrollableControl1.Controls.Add(Me.lblNeck)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBicep)
        Me.XtraScrollableControl1.Controls.Add(Me.lblHeight)
        Me.XtraScrollableControl1.Controls.Add(Me.lblCrotchLength)
        Me.XtraScrollableControl1.Controls.Add(Me.txtCb)
        Me.XtraScrollableControl1.Controls.Add(Me.txtHip)
        Me.XtraScrollableControl1.Controls.Add(Me.txtNeck)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBWidth)
        Me.XtraScrollableControl1.Controls.Add(Me.lblCb)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBicep)
        Me.XtraScrollableControl1.Controls.Add(Me.txtChest)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBWidth)
        Me.XtraScrollableControl1.Controls.Add(Me.txtCrotchLength)
        Me.XtraScrollableControl1.Controls.Add(Me.txtHeight)
        Me.XtraScrollableControl1.Controls.Add(Me.lblHip)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(293, 322)
        Me.XtraScrollableControl1.TabIndex = 121
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(17, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 16)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Back Shoulder Slope:"
        '
        'txtBSlope
        '
        Me.txtBSlope.CharacterOnly = False
        Me.txtBSlope.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBSlope.EnterKey = True
        Me.txtBSlope.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBSlope.ForeColor = System.Drawing.Color.Black
        Me.txtBSlope.Location = New System.Drawing.Point(196, 93)
        Me.txtBSlope.Mandatory = False
        Me.txtBSlope.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBSlope.Name = "txtBSlope"
        Me.txtBSlope.NumericOnly = True
        Me.txtBSlope.ReplaceApostrophe = False
        Me.txtBSlope.ReplaceChar = False
        Me.txtBSlope.ReplacePeriod = False
        Me.txtBSlope.SelectAllText = False
        Me.txtBSlope.Size = New System.Drawing.Size(57, 23)
        Me.txtBSlope.TabIndex = 3
        Me.txtBSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShWrist
        '
        Me.txtShWrist.CharacterOnly = False
        Me.txtShWrist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtShWrist.EnterKey = True
        Me.txtShWrist.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShWrist.ForeColor = System.Drawing.Color.Black
        Me.txtShWrist.Location = New System.Drawing.Point(196, 226)
        Me.txtShWrist.Mandatory = False
        Me.txtShWrist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShWrist.Name = "txtShWrist"
        Me.txtShWrist.NumericOnly = True
        Me.txtShWrist.ReplaceApostrophe = False
        Me.txtShWrist.ReplaceChar = False
        Me.txtShWrist.ReplacePeriod = False
        Me.txtShWrist.SelectAllText = False
        Me.txtShWrist.Size = New System.Drawing.Size(57, 23)
        Me.txtShWrist.TabIndex = 8
        Me.txtShWrist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(17, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "Shoulder to Wrist:"
        '
        'lblChest
        '
        Me.lblChest.AutoSize = True
        Me.lblChest.BackColor = System.Drawing.Color.Transparent
        Me.lblChest.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChest.ForeColor = System.Drawing.Color.Black
        Me.lblChest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChest.Location = New System.Drawing.Point(17, 15)
        Me.lblChest.Name = "lblChest"
        Me.lblChest.Size = New System.Drawing.Size(150, 16)
        Me.lblChest.TabIndex = 68
        Me.lblChest.Text = "Chest Circumference:"
        '
        'txtWaist
        '
        Me.txtWaist.CharacterOnly = False
        Me.txtWaist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWaist.EnterKey = True
        Me.txtWaist.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaist.ForeColor = System.Drawing.Color.Black
        Me.txtWaist.Location = New System.Drawing.Point(196, 146)
        Me.txtWaist.Mandatory = False
        Me.txtWaist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWaist.Name = "txtWaist"
        Me.txtWaist.NumericOnly = True
        Me.txtWaist.ReplaceApostrophe = False
        Me.txtWaist.ReplaceChar = False
        Me.txtWaist.ReplacePeriod = False
        Me.txtWaist.SelectAllText = False
        Me.txtWaist.Size = New System.Drawing.Size(57, 23)
        Me.txtWaist.TabIndex = 5
        Me.txtWaist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWaist
        '
        Me.lblWaist.AutoSize = True
        Me.lblWaist.BackColor = System.Drawing.Color.Transparent
        Me.lblWaist.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaist.ForeColor = System.Drawing.Color.Black
        Me.lblWaist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWaist.Location = New System.Drawing.Point(17, 148)
        Me.lblWaist.Name = "lblWaist"
        Me.lblWaist.Size = New System.Drawing.Size(101, 16)
        Me.lblWaist.TabIndex = 71
        Me.lblWaist.Text = "Natural Waist:"
        '
        'lblNeck
        '
        Me.lblNeck.AutoSize = True
        Me.lblNeck.BackColor = System.Drawing.Color.Transparent
        Me.lblNeck.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNeck.ForeColor = System.Drawing.Color.Black
        Me.lblNeck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNeck.Location = New System.Drawing.Point(17, 122)
        Me.lblNeck.Name = "lblNeck"
        Me.lblNeck.Size = New System.Drawing.Size(144, 16)
        Me.lblNeck.TabIndex = 70
        Me.lblNeck.Text = "Neck Circumference:"
        '
        'txtBicep
        '
        Me.txtBicep.CharacterOnly = False
        Me.txtBicep.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBicep.EnterKey = True
        Me.txtBicep.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBicep.ForeColor = System.Drawing.Color.Black
        Me.txtBicep.Location = New System.Drawing.Point(196, 252)
        Me.txtBicep.Mandatory = False
        Me.txtBicep.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBicep.Name = "txtBicep"
        Me.txtBicep.NumericOnly = True
        Me.txtBicep.ReplaceApostrophe = False
        Me.txtBicep.ReplaceChar = False
        Me.txtBicep.ReplacePeriod = False
        Me.txtBicep.SelectAllText = False
        Me.txtBicep.Size = New System.Drawing.Size(57, 23)
        Me.txtBicep.TabIndex = 10
        Me.txtBicep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.BackColor = System.Drawing.Color.Transparent
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.ForeColor = System.Drawing.Color.Black
        Me.lblHeight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHeight.Location = New System.Drawing.Point(17, 279)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(55, 16)
        Me.lblHeight.TabIndex = 73
        Me.lblHeight.Text = "Height:"
        '
        'lblCrotchLength
        '
        Me.lblCrotchLength.AutoSize = True
        Me.lblCrotchLength.BackColor = System.Drawing.Color.Transparent
        Me.lblCrotchLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.lblCrotchLength.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCrotchLength.Location = New System.Drawing.Point(17, 201)
        Me.lblCrotchLength.Name = "lblCrotchLength"
        Me.lblCrotchLength.Size = New System.Drawing.Size(107, 16)
        Me.lblCrotchLength.TabIndex = 77
        Me.lblCrotchLength.Text = "Crotch Length:"
        '
        'txtCb
        '
        Me.txtCb.CharacterOnly = False
        Me.txtCb.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCb.EnterKey = True
        Me.txtCb.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCb.ForeColor = System.Drawing.Color.Black
        Me.txtCb.Location = New System.Drawing.Point(196, 37)
        Me.txtCb.Mandatory = False
        Me.txtCb.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCb.Name = "txtCb"
        Me.txtCb.NumericOnly = True
        Me.txtCb.ReplaceApostrophe = False
        Me.txtCb.ReplaceChar = False
        Me.txtCb.ReplacePeriod = False
        Me.txtCb.SelectAllText = False
        Me.txtCb.Size = New System.Drawing.Size(57, 23)
        Me.txtCb.TabIndex = 2
        Me.txtCb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHip
        '
        Me.txtHip.CharacterOnly = False
        Me.txtHip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHip.EnterKey = True
        Me.txtHip.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHip.ForeColor = System.Drawing.Color.Black
        Me.txtHip.Location = New System.Drawing.Point(196, 172)
        Me.txtHip.Mandatory = False
        Me.txtHip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHip.Name = "txtHip"
        Me.txtHip.NumericOnly = True
        Me.txtHip.ReplaceApostrophe = False
        Me.txtHip.ReplaceChar = False
        Me.txtHip.ReplacePeriod = False
        Me.txtHip.SelectAllText = False
        Me.txtHip.Size = New System.Drawing.Size(57, 23)
        Me.txtHip.TabIndex = 6
        Me.txtHip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNeck
        '
        Me.txtNeck.CharacterOnly = False
        Me.txtNeck.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNeck.EnterKey = True
        Me.txtNeck.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNeck.ForeColor = System.Drawing.Color.Black
        Me.txtNeck.Location = New System.Drawing.Point(196, 120)
        Me.txtNeck.Mandatory = False
        Me.txtNeck.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNeck.Name = "txtNeck"
        Me.txtNeck.NumericOnly = True
        Me.txtNeck.ReplaceApostrophe = False
        Me.txtNeck.ReplaceChar = False
        Me.txtNeck.ReplacePeriod = False
        Me.txtNeck.SelectAllText = False
        Me.txtNeck.Size = New System.Drawing.Size(57, 23)
        Me.txtNeck.TabIndex = 4
        Me.txtNeck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBWidth
        '
        Me.lblBWidth.AutoSize = True
        Me.lblBWidth.BackColor = System.Drawing.Color.Transparent
        Me.lblBWidth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBWidth.ForeColor = System.Drawing.Color.Black
        Me.lblBWidth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBWidth.Location = New System.Drawing.Point(17, 66)
        Me.lblBWidth.Name = "lblBWidth"
        Me.lblBWidth.Size = New System.Drawing.Size(149, 16)
        Me.lblBWidth.TabIndex = 69
        Me.lblBWidth.Text = "Back Shoulder Width:"
        '
        'lblCb
        '
        Me.lblCb.AutoSize = True
        Me.lblCb.BackColor = System.Drawing.Color.Transparent
        Me.lblCb.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCb.ForeColor = System.Drawing.Color.Black
        Me.lblCb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCb.Location = New System.Drawing.Point(17, 40)
        Me.lblCb.Name = "lblCb"
        Me.lblCb.Size = New System.Drawing.Size(143, 16)
        Me.lblCb.TabIndex = 106
        Me.lblCb.Text = "Center Back Length:"
        '
        'lblBicep
        '
        Me.lblBicep.AutoSize = True
        Me.lblBicep.BackColor = System.Drawing.Color.Transparent
        Me.lblBicep.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBicep.ForeColor = System.Drawing.Color.Black
        Me.lblBicep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBicep.Location = New System.Drawing.Point(17, 254)
        Me.lblBicep.Name = "lblBicep"
        Me.lblBicep.Size = New System.Drawing.Size(147, 16)
        Me.lblBicep.TabIndex = 108
        Me.lblBicep.Text = "Bicep Circumference:"
        '
        'txtChest
        '
        Me.txtChest.CharacterOnly = False
        Me.txtChest.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtChest.EnterKey = True
        Me.txtChest.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChest.ForeColor = System.Drawing.Color.Black
        Me.txtChest.Location = New System.Drawing.Point(196, 10)
        Me.txtChest.Mandatory = False
        Me.txtChest.MandatoryColor = System.Drawing.Color.Empty
        Me.txtChest.Name = "txtChest"
        Me.txtChest.NumericOnly = True
        Me.txtChest.ReplaceApostrophe = False
        Me.txtChest.ReplaceChar = False
        Me.txtChest.ReplacePeriod = False
        Me.txtChest.SelectAllText = False
        Me.txtChest.Size = New System.Drawing.Size(57, 23)
        Me.txtChest.TabIndex = 1
        Me.txtChest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBWidth
        '
        Me.txtBWidth.CharacterOnly = False
        Me.txtBWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBWidth.EnterKey = True
        Me.txtBWidth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBWidth.ForeColor = System.Drawing.Color.Black
        Me.txtBWidth.Location = New System.Drawing.Point(196, 66)
        Me.txtBWidth.Mandatory = False
        Me.txtBWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBWidth.Name = "txtBWidth"
        Me.txtBWidth.NumericOnly = True
        Me.txtBWidth.ReplaceApostrophe = False
        Me.txtBWidth.ReplaceChar = False
        Me.txtBWidth.ReplacePeriod = False
        Me.txtBWidth.SelectAllText = False
        Me.txtBWidth.Size = New System.Drawing.Size(57, 23)
        Me.txtBWidth.TabIndex = 3
        Me.txtBWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCrotchLength
        '
        Me.txtCrotchLength.AcceptsReturn = True
        Me.txtCrotchLength.CharacterOnly = False
        Me.txtCrotchLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCrotchLength.EnterKey = True
        Me.txtCrotchLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.txtCrotchLength.Location = New System.Drawing.Point(196, 199)
        Me.txtCrotchLength.Mandatory = False
        Me.txtCrotchLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCrotchLength.Name = "txtCrotchLength"
        Me.txtCrotchLength.NumericOnly = True
        Me.txtCrotchLength.ReplaceApostrophe = False
        Me.txtCrotchLength.ReplaceChar = False
        Me.txtCrotchLength.ReplacePeriod = False
        Me.txtCrotchLength.SelectAllText = False
        Me.txtCrotchLength.Size = New System.Drawing.Size(57, 23)
        Me.txtCrotchLength.TabIndex = 7
        Me.txtCrotchLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHeight
        '
        Me.txtHeight.CharacterOnly = False
        Me.txtHeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHeight.EnterKey = True
        Me.txtHeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.ForeColor = System.Drawing.Color.Black
        Me.txtHeight.Location = New System.Drawing.Point(196, 279)
        Me.txtHeight.Mandatory = False
        Me.txtHeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.NumericOnly = True
        Me.txtHeight.ReplaceApostrophe = False
        Me.txtHeight.ReplaceChar = False
        Me.txtHeight.ReplacePeriod = False
        Me.txtHeight.SelectAllText = False
        Me.txtHeight.Size = New System.Drawing.Size(57, 23)
        Me.txtHeight.TabIndex = 11
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHip
        '
        Me.lblHip.AutoSize = True
        Me.lblHip.BackColor = System.Drawing.Color.Transparent
        Me.lblHip.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHip.ForeColor = System.Drawing.Color.Black
        Me.lblHip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHip.Location = New System.Drawing.Point(17, 176)
        Me.lblHip.Name = "lblHip"
        Me.lblHip.Size = New System.Drawing.Size(132, 16)
        Me.lblHip.TabIndex = 72
        Me.lblHip.Text = "Hip Circumference:"
        '
        'fraBustFit
        '
        Me.fraBustFit.Appearance.BackColor = System.Drawing.Color.White
        Me.fraBustFit.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBustFit.Appearance.Options.UseBackColor = True
        Me.fraBustFit.Appearance.Options.UseFont = True
        Me.fraBustFit.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBustFit.AppearanceCaption.Options.UseFont = True
        Me.fraBustFit.Controls.Add(Me.XtraScrollableControl3)
        Me.fraBustFit.Location = New System.Drawing.Point(351, 57)
        Me.fraBustFit.Name = "fraBustFit"
        Me.fraBustFit.Size = New System.Drawing.Size(250, 131)
        Me.fraBustFit.TabIndex = 128
        Me.fraBustFit.Text = "Bust"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.cmbBraSize)
        Me.XtraScrollableControl3.Controls.Add(Me.lblBustDepth)
        Me.XtraScrollableControl3.Controls.Add(Me.lblBraSize)
        Me.XtraScrollableControl3.Controls.Add(Me.txtBustDepth)
        Me.XtraScrollableControl3.Controls.Add(Me.txtBustPt)
        Me.XtraScrollableControl3.Controls.Add(Me.lblBustPt)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(246, 104)
        Me.XtraScrollableControl3.TabIndex = 121
        '
        'cmbBraSize
        '
        Me.cmbBraSize.Location = New System.Drawing.Point(157, 68)
        Me.cmbBraSize.Name = "cmbBraSize"
        Me.cmbBraSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBraSize.Properties.Appearance.Options.UseFont = True
        Me.cmbBraSize.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbBraSize.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBraSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBraSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBraSize.Size = New System.Drawing.Size(64, 22)
        Me.cmbBraSize.TabIndex = 14
        Me.cmbBraSize.TabStop = False
        '
        'lblBustDepth
        '
        Me.lblBustDepth.AutoSize = True
        Me.lblBustDepth.BackColor = System.Drawing.Color.Transparent
        Me.lblBustDepth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBustDepth.ForeColor = System.Drawing.Color.Black
        Me.lblBustDepth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustDepth.Location = New System.Drawing.Point(15, 17)
        Me.lblBustDepth.Name = "lblBustDepth"
        Me.lblBustDepth.Size = New System.Drawing.Size(86, 16)
        Me.lblBustDepth.TabIndex = 135
        Me.lblBustDepth.Text = "Bust Depth:"
        '
        'lblBraSize
        '
        Me.lblBraSize.AutoSize = True
        Me.lblBraSize.BackColor = System.Drawing.Color.Transparent
        Me.lblBraSize.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBraSize.ForeColor = System.Drawing.Color.Black
        Me.lblBraSize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraSize.Location = New System.Drawing.Point(15, 70)
        Me.lblBraSize.Name = "lblBraSize"
        Me.lblBraSize.Size = New System.Drawing.Size(96, 16)
        Me.lblBraSize.TabIndex = 75
        Me.lblBraSize.Text = "Bra Cup Size:"
        '
        'txtBustDepth
        '
        Me.txtBustDepth.CharacterOnly = False
        Me.txtBustDepth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustDepth.EnterKey = True
        Me.txtBustDepth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBustDepth.ForeColor = System.Drawing.Color.Black
        Me.txtBustDepth.Location = New System.Drawing.Point(157, 12)
        Me.txtBustDepth.Mandatory = False
        Me.txtBustDepth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustDepth.Name = "txtBustDepth"
        Me.txtBustDepth.NumericOnly = True
        Me.txtBustDepth.ReplaceApostrophe = False
        Me.txtBustDepth.ReplaceChar = False
        Me.txtBustDepth.ReplacePeriod = False
        Me.txtBustDepth.SelectAllText = False
        Me.txtBustDepth.Size = New System.Drawing.Size(64, 23)
        Me.txtBustDepth.TabIndex = 12
        Me.txtBustDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBustPt
        '
        Me.txtBustPt.CharacterOnly = False
        Me.txtBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustPt.EnterKey = True
        Me.txtBustPt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBustPt.Location = New System.Drawing.Point(157, 39)
        Me.txtBustPt.Mandatory = False
        Me.txtBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustPt.Name = "txtBustPt"
        Me.txtBustPt.NumericOnly = True
        Me.txtBustPt.ReplaceApostrophe = False
        Me.txtBustPt.ReplaceChar = False
        Me.txtBustPt.ReplacePeriod = False
        Me.txtBustPt.SelectAllText = False
        Me.txtBustPt.Size = New System.Drawing.Size(64, 23)
        Me.txtBustPt.TabIndex = 13
        Me.txtBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBustPt
        '
        Me.lblBustPt.AutoSize = True
        Me.lblBustPt.BackColor = System.Drawing.Color.Transparent
        Me.lblBustPt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBustPt.ForeColor = System.Drawing.Color.Black
        Me.lblBustPt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustPt.Location = New System.Drawing.Point(15, 44)
        Me.lblBustPt.Name = "lblBustPt"
        Me.lblBustPt.Size = New System.Drawing.Size(61, 16)
        Me.lblBustPt.TabIndex = 138
        Me.lblBustPt.Text = "Bust Pt:"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Client:"
        Me.BarStaticItem1.Id = 33
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("MainMenu", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.DockControls.Add(Me.BarDockControl2)
        Me.barTools.DockControls.Add(Me.BarDockControl3)
        Me.barTools.DockControls.Add(Me.BarDockControl4)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnCacel, Me.btnDone, Me.btnBack, Me.btnZoomWin, Me.btnSave, Me.btnConstPts, Me.btnZoomAll, Me.btnMovePt, Me.btnHelp, Me.lblScreen, Me.btnGrade, Me.btnReset, Me.btnShowTags, Me.btnFlipNotch, Me.btnLabels, Me.btnNext, Me.cboTextHeight})
        Me.barTools.MaxItemId = 29
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.ricboTextHeight})
        Me.barTools.ToolTipController = Me.ToolTipController1
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnLabels, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnGrade, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNext, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnShowTags, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCacel, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Alter Style"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBack.Id = 6
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag = ""
        '
        'btnLabels
        '
        Me.btnLabels.Caption = "Labels"
        Me.btnLabels.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLabels.Id = 25
        Me.btnLabels.ImageOptions.Image = CType(resources.GetObject("btnLabels.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLabels.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLabels.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLabels.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLabels.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLabels.Name = "btnLabels"
        '
        'btnGrade
        '
        Me.btnGrade.Caption = "Alter"
        Me.btnGrade.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnGrade.Id = 21
        Me.btnGrade.ImageOptions.Image = CType(resources.GetObject("btnGrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGrade.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrade.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGrade.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrade.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnGrade.Name = "btnGrade"
        '
        'btnNext
        '
        Me.btnNext.Caption = "Client"
        Me.btnNext.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNext.Id = 26
        Me.btnNext.ImageOptions.Image = CType(resources.GetObject("btnNext.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNext.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnNext.Name = "btnNext"
        '
        'btnReset
        '
        Me.btnReset.Caption = "Reset"
        Me.btnReset.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReset.Id = 22
        Me.btnReset.ImageOptions.Image = CType(resources.GetObject("btnReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReset.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReset.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnReset.Name = "btnReset"
        '
        'btnShowTags
        '
        Me.btnShowTags.Caption = "Hide Tags"
        Me.btnShowTags.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnShowTags.Id = 23
        Me.btnShowTags.ImageOptions.Image = CType(resources.GetObject("btnShowTags.ImageOptions.Image"), System.Drawing.Image)
        Me.btnShowTags.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowTags.ItemAppearance.Normal.Options.UseFont = True
        Me.btnShowTags.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowTags.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnShowTags.Name = "btnShowTags"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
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
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'btnCacel
        '
        Me.btnCacel.Caption = "Cancel"
        Me.btnCacel.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnCacel.Id = 0
        Me.btnCacel.ImageOptions.Image = CType(resources.GetObject("btnCacel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCacel.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCacel.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCacel.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCacel.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnCacel.Name = "btnCacel"
        Me.btnCacel.Tag = ""
        '
        'Bar2
        '
        Me.Bar2.BarName = "EditTools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnConstPts), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMovePt), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFlipNotch), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnZoomWin, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cboTextHeight, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "EditTools"
        '
        'btnConstPts
        '
        Me.btnConstPts.Caption = "Const Pts"
        Me.btnConstPts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnConstPts.Hint = "Construction Points (CP)"
        Me.btnConstPts.Id = 9
        Me.btnConstPts.ImageOptions.Image = CType(resources.GetObject("btnConstPts.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConstPts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConstPts.ItemAppearance.Normal.Options.UseFont = True
        Me.btnConstPts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConstPts.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnConstPts.Name = "btnConstPts"
        Me.btnConstPts.Tag = ""
        '
        'btnMovePt
        '
        Me.btnMovePt.Caption = "Move Pt"
        Me.btnMovePt.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnMovePt.Hint = "Move Point (MP)"
        Me.btnMovePt.Id = 12
        Me.btnMovePt.ImageOptions.Image = CType(resources.GetObject("btnMovePt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMovePt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovePt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMovePt.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovePt.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnMovePt.Name = "btnMovePt"
        Me.btnMovePt.Tag = ""
        '
        'btnFlipNotch
        '
        Me.btnFlipNotch.Caption = "Flip Notch"
        Me.btnFlipNotch.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnFlipNotch.Hint = "Flip Notch"
        Me.btnFlipNotch.Id = 24
        Me.btnFlipNotch.ImageOptions.Image = CType(resources.GetObject("btnFlipNotch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFlipNotch.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlipNotch.ItemAppearance.Normal.Options.UseFont = True
        Me.btnFlipNotch.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFlipNotch.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnFlipNotch.Name = "btnFlipNotch"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomAll.Hint = "Zoom All (ZA)"
        Me.btnZoomAll.Id = 10
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.Tag = ""
        '
        'btnZoomWin
        '
        Me.btnZoomWin.Caption = "Zoom Win"
        Me.btnZoomWin.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomWin.Hint = "Zoom Window (ZW)"
        Me.btnZoomWin.Id = 7
        Me.btnZoomWin.ImageOptions.Image = CType(resources.GetObject("btnZoomWin.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomWin.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWin.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomWin.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnZoomWin.Name = "btnZoomWin"
        Me.btnZoomWin.Tag = ""
        '
        'cboTextHeight
        '
        Me.cboTextHeight.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.cboTextHeight.Edit = Me.ricboTextHeight
        Me.cboTextHeight.EditWidth = 60
        Me.cboTextHeight.Hint = "Set Text Height"
        Me.cboTextHeight.Id = 28
        Me.cboTextHeight.ImageOptions.Image = CType(resources.GetObject("cboTextHeight.ImageOptions.Image"), System.Drawing.Image)
        Me.cboTextHeight.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTextHeight.ItemAppearance.Normal.Options.UseFont = True
        Me.cboTextHeight.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTextHeight.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.cboTextHeight.Name = "cboTextHeight"
        '
        'ricboTextHeight
        '
        Me.ricboTextHeight.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboTextHeight.Appearance.Options.UseFont = True
        Me.ricboTextHeight.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboTextHeight.AppearanceDropDown.Options.UseFont = True
        Me.ricboTextHeight.AppearanceItemSelected.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ricboTextHeight.AppearanceItemSelected.Options.UseFont = True
        Me.ricboTextHeight.AutoHeight = False
        Me.ricboTextHeight.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricboTextHeight.Name = "ricboTextHeight"
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1520, 98)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 800)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1520, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 98)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 702)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1520, 98)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 702)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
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
        'frmAlter
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1520, 800)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "frmAlter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alter Patterns"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTextHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.tabCharts.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.XtraScrollableControl5.PerformLayout()
        CType(Me.fraBraFit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBraFit.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.cmbBBraSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.fraBustFit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBustFit.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricboTextHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
