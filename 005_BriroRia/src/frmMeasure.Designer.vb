Partial Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeasure))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbChartType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDate = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtChartName = New FocusedTextBox.FocusedTextBox()
        Me.lblChartName = New System.Windows.Forms.Label()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.chkActive = New DevExpress.XtraBars.BarCheckItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.lstCharts = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.chkChartActive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCb = New FocusedTextBox.FocusedTextBox()
        Me.lblCb = New System.Windows.Forms.Label()
        Me.lblBicep = New System.Windows.Forms.Label()
        Me.txtBicep = New FocusedTextBox.FocusedTextBox()
        Me.cmbBraSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblCrotchLength = New System.Windows.Forms.Label()
        Me.txtCrotchLength = New FocusedTextBox.FocusedTextBox()
        Me.lblBraSize = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblHip = New System.Windows.Forms.Label()
        Me.lblWaist = New System.Windows.Forms.Label()
        Me.lblNeck = New System.Windows.Forms.Label()
        Me.lblBWidth = New System.Windows.Forms.Label()
        Me.lblChest = New System.Windows.Forms.Label()
        Me.txtHeight = New FocusedTextBox.FocusedTextBox()
        Me.txtHip = New FocusedTextBox.FocusedTextBox()
        Me.txtWaist = New FocusedTextBox.FocusedTextBox()
        Me.txtNeck = New FocusedTextBox.FocusedTextBox()
        Me.txtBWidth = New FocusedTextBox.FocusedTextBox()
        Me.txtChest = New FocusedTextBox.FocusedTextBox()
        Me.btnDB = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUnits = New DevExpress.XtraEditors.SimpleButton()
        Me.btnInCM = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCmIn = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.webMeasuresHelp = New System.Windows.Forms.WebBrowser()
        Me.tabMeas = New DevExpress.XtraTab.XtraTabControl()
        Me.tabMeasurements = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbAge = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBSlope = New FocusedTextBox.FocusedTextBox()
        Me.chkSeated = New DevExpress.XtraEditors.CheckEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShWrist = New FocusedTextBox.FocusedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabData = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.webOptional = New System.Windows.Forms.WebBrowser()
        Me.grpNotes = New DevExpress.XtraEditors.GroupControl()
        Me.t = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkSaveLabels = New DevExpress.XtraEditors.CheckEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtFloorLength = New FocusedTextBox.FocusedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtKneeLength = New FocusedTextBox.FocusedTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtSideseamFloor = New FocusedTextBox.FocusedTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtHighHipCir = New FocusedTextBox.FocusedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtElbowLength = New FocusedTextBox.FocusedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtKneeDepth = New FocusedTextBox.FocusedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtUnderBust = New FocusedTextBox.FocusedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtInseamLength = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWristLength = New FocusedTextBox.FocusedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtShortLength = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas10 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas9 = New FocusedTextBox.FocusedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMeas8 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas10 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas1 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas6 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas9 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas7 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas8 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas6 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas5 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas5 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas4 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas7 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas3 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas3 = New FocusedTextBox.FocusedTextBox()
        Me.txtMeas2 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas4 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas2 = New FocusedTextBox.FocusedTextBox()
        Me.lblMeas1 = New FocusedTextBox.FocusedTextBox()
        Me.tabPhotos = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSave3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen0 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto3 = New System.Windows.Forms.PictureBox()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto2 = New System.Windows.Forms.PictureBox()
        Me.GroupControl51 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto1 = New System.Windows.Forms.PictureBox()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.cmbBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.rtfSummary = New DevExpress.XtraRichEdit.RichEditControl()
        Me.fraBraFit = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBraBustCir = New FocusedTextBox.FocusedTextBox()
        Me.chkBustRadius = New DevExpress.XtraEditors.CheckEdit()
        Me.lblBraBustCir = New System.Windows.Forms.Label()
        Me.chkBraBustCir = New DevExpress.XtraEditors.CheckEdit()
        Me.txtBustRadius = New FocusedTextBox.FocusedTextBox()
        Me.lblBraBustPt = New System.Windows.Forms.Label()
        Me.chkBustCurve = New DevExpress.XtraEditors.CheckEdit()
        Me.txtBraBustPt = New FocusedTextBox.FocusedTextBox()
        Me.txtBustCurve = New FocusedTextBox.FocusedTextBox()
        Me.chkBraBustPt = New DevExpress.XtraEditors.CheckEdit()
        Me.lblBustRadius = New System.Windows.Forms.Label()
        Me.lblBustMound = New System.Windows.Forms.Label()
        Me.lblBustCurve = New System.Windows.Forms.Label()
        Me.txtBustMound = New FocusedTextBox.FocusedTextBox()
        Me.chkBustMound = New DevExpress.XtraEditors.CheckEdit()
        Me.fraBustFit = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtBustPt = New FocusedTextBox.FocusedTextBox()
        Me.lblBustDepth = New System.Windows.Forms.Label()
        Me.txtBustDepth = New FocusedTextBox.FocusedTextBox()
        Me.lblBustPt = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cmbChartType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkChartActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMeas.SuspendLayout()
        Me.tabMeasurements.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cmbAge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSeated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabData.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        Me.t.SuspendLayout()
        CType(Me.chkSaveLabels.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPhotos.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl51.SuspendLayout()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSummary.SuspendLayout()
        CType(Me.cmbBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraBraFit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBraFit.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.chkBustRadius.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBraBustCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBustCurve.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBraBustPt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBustMound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraBustFit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBustFit.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(16, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(314, 179)
        Me.GroupControl1.TabIndex = 81
        Me.GroupControl1.Text = "Charts"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.Label16)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbChartType)
        Me.XtraScrollableControl3.Controls.Add(Me.txtDate)
        Me.XtraScrollableControl3.Controls.Add(Me.Label13)
        Me.XtraScrollableControl3.Controls.Add(Me.txtChartName)
        Me.XtraScrollableControl3.Controls.Add(Me.lblChartName)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(310, 152)
        Me.XtraScrollableControl3.TabIndex = 129
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(17, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 14)
        Me.Label16.TabIndex = 391
        Me.Label16.Text = "Chart Type:"
        '
        'cmbChartType
        '
        Me.cmbChartType.EditValue = "Client"
        Me.cmbChartType.Location = New System.Drawing.Point(115, 12)
        Me.cmbChartType.Name = "cmbChartType"
        Me.cmbChartType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbChartType.Properties.Appearance.Options.UseFont = True
        Me.cmbChartType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChartType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbChartType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChartType.Properties.Items.AddRange(New Object() {"Client", "Base"})
        Me.cmbChartType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChartType.Size = New System.Drawing.Size(168, 20)
        Me.cmbChartType.TabIndex = 389
        Me.cmbChartType.TabStop = False
        Me.cmbChartType.Tag = "25"
        '
        'txtDate
        '
        Me.txtDate.CharacterOnly = False
        Me.txtDate.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtDate.EnterKey = True
        Me.txtDate.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtDate.ForeColor = System.Drawing.Color.Black
        Me.txtDate.Location = New System.Drawing.Point(130, 110)
        Me.txtDate.Mandatory = False
        Me.txtDate.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NumericOnly = False
        Me.txtDate.ReplaceApostrophe = True
        Me.txtDate.ReplaceChar = False
        Me.txtDate.ReplacePeriod = False
        Me.txtDate.SelectAllText = False
        Me.txtDate.Size = New System.Drawing.Size(153, 22)
        Me.txtDate.TabIndex = 387
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(21, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 14)
        Me.Label13.TabIndex = 310
        Me.Label13.Text = "Chart Date:"
        '
        'txtChartName
        '
        Me.txtChartName.CharacterOnly = False
        Me.txtChartName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtChartName.EnterKey = True
        Me.txtChartName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChartName.ForeColor = System.Drawing.Color.Black
        Me.txtChartName.Location = New System.Drawing.Point(20, 75)
        Me.txtChartName.Mandatory = False
        Me.txtChartName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtChartName.Name = "txtChartName"
        Me.txtChartName.NumericOnly = False
        Me.txtChartName.ReplaceApostrophe = True
        Me.txtChartName.ReplaceChar = True
        Me.txtChartName.ReplacePeriod = False
        Me.txtChartName.SelectAllText = False
        Me.txtChartName.Size = New System.Drawing.Size(263, 22)
        Me.txtChartName.TabIndex = 301
        '
        'lblChartName
        '
        Me.lblChartName.AutoSize = True
        Me.lblChartName.BackColor = System.Drawing.Color.Transparent
        Me.lblChartName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblChartName.ForeColor = System.Drawing.Color.Black
        Me.lblChartName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChartName.Location = New System.Drawing.Point(17, 47)
        Me.lblChartName.Name = "lblChartName"
        Me.lblChartName.Size = New System.Drawing.Size(87, 14)
        Me.lblChartName.TabIndex = 304
        Me.lblChartName.Text = "Chart Name:"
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnEditor, Me.btnDone, Me.btnHome, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnPrint, Me.btnHelp, Me.chkActive})
        Me.barTools.MaxItemId = 22
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnEditor, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.chkActive, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnEditor
        '
        Me.btnEditor.Caption = "Report"
        Me.btnEditor.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnEditor.Id = 0
        Me.btnEditor.ImageOptions.Image = CType(resources.GetObject("btnEditor.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEditor.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditor.ItemAppearance.Normal.Options.UseFont = True
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Tag = ""
        '
        'chkActive
        '
        Me.chkActive.Caption = "Show Active"
        Me.chkActive.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.chkActive.Id = 21
        Me.chkActive.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkActive.ItemAppearance.Normal.Options.UseFont = True
        Me.chkActive.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkActive.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkActive.Name = "chkActive"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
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
        Me.BarDockControl1.Size = New System.Drawing.Size(1444, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 929)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1444, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 880)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1444, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 880)
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'lstCharts
        '
        Me.lstCharts.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lstCharts.Appearance.Options.UseFont = True
        Me.lstCharts.HorizontalScrollbar = True
        Me.lstCharts.ImageList = Me.ImageCollection1
        Me.lstCharts.Location = New System.Drawing.Point(18, 254)
        Me.lstCharts.Name = "lstCharts"
        Me.lstCharts.Size = New System.Drawing.Size(312, 475)
        Me.lstCharts.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstCharts.TabIndex = 92
        Me.lstCharts.TabStop = False
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "Cancel_16x16.png")
        Me.ImageCollection1.Images.SetKeyName(1, "Apply_16x16.png")
        '
        'chkChartActive
        '
        Me.chkChartActive.EditValue = True
        Me.chkChartActive.Location = New System.Drawing.Point(16, 209)
        Me.chkChartActive.Name = "chkChartActive"
        Me.chkChartActive.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkChartActive.Properties.Appearance.Options.UseFont = True
        Me.chkChartActive.Properties.Caption = "Chart is Active"
        Me.chkChartActive.Size = New System.Drawing.Size(146, 20)
        Me.chkChartActive.TabIndex = 97
        Me.chkChartActive.TabStop = False
        '
        'txtCb
        '
        Me.txtCb.CharacterOnly = False
        Me.txtCb.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCb.EnterKey = True
        Me.txtCb.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCb.ForeColor = System.Drawing.Color.Black
        Me.txtCb.Location = New System.Drawing.Point(185, 45)
        Me.txtCb.Mandatory = False
        Me.txtCb.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCb.Name = "txtCb"
        Me.txtCb.NumericOnly = True
        Me.txtCb.ReplaceApostrophe = False
        Me.txtCb.ReplaceChar = False
        Me.txtCb.ReplacePeriod = False
        Me.txtCb.SelectAllText = False
        Me.txtCb.ShortcutsEnabled = False
        Me.txtCb.Size = New System.Drawing.Size(72, 22)
        Me.txtCb.TabIndex = 3
        Me.txtCb.Tag = "2"
        Me.txtCb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCb
        '
        Me.lblCb.AutoSize = True
        Me.lblCb.BackColor = System.Drawing.Color.Transparent
        Me.lblCb.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblCb.ForeColor = System.Drawing.Color.Black
        Me.lblCb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCb.Location = New System.Drawing.Point(14, 48)
        Me.lblCb.Name = "lblCb"
        Me.lblCb.Size = New System.Drawing.Size(136, 14)
        Me.lblCb.TabIndex = 106
        Me.lblCb.Text = "Center Back Length:"
        '
        'lblBicep
        '
        Me.lblBicep.AutoSize = True
        Me.lblBicep.BackColor = System.Drawing.Color.Transparent
        Me.lblBicep.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblBicep.ForeColor = System.Drawing.Color.Black
        Me.lblBicep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBicep.Location = New System.Drawing.Point(291, 74)
        Me.lblBicep.Name = "lblBicep"
        Me.lblBicep.Size = New System.Drawing.Size(138, 14)
        Me.lblBicep.TabIndex = 108
        Me.lblBicep.Text = "Bicep Circumference:"
        '
        'txtBicep
        '
        Me.txtBicep.CharacterOnly = False
        Me.txtBicep.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBicep.EnterKey = True
        Me.txtBicep.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBicep.ForeColor = System.Drawing.Color.Black
        Me.txtBicep.Location = New System.Drawing.Point(464, 73)
        Me.txtBicep.Mandatory = False
        Me.txtBicep.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBicep.Name = "txtBicep"
        Me.txtBicep.NumericOnly = True
        Me.txtBicep.ReplaceApostrophe = False
        Me.txtBicep.ReplaceChar = False
        Me.txtBicep.ReplacePeriod = False
        Me.txtBicep.SelectAllText = False
        Me.txtBicep.ShortcutsEnabled = False
        Me.txtBicep.Size = New System.Drawing.Size(72, 22)
        Me.txtBicep.TabIndex = 11
        Me.txtBicep.Tag = "10"
        Me.txtBicep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBraSize
        '
        Me.cmbBraSize.Location = New System.Drawing.Point(203, 66)
        Me.cmbBraSize.Name = "cmbBraSize"
        Me.cmbBraSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cmbBraSize.Properties.Appearance.Options.UseFont = True
        Me.cmbBraSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBraSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBraSize.Size = New System.Drawing.Size(72, 22)
        Me.cmbBraSize.TabIndex = 19
        Me.cmbBraSize.TabStop = False
        Me.cmbBraSize.Tag = "19"
        '
        'lblCrotchLength
        '
        Me.lblCrotchLength.AutoSize = True
        Me.lblCrotchLength.BackColor = System.Drawing.Color.Transparent
        Me.lblCrotchLength.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.lblCrotchLength.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCrotchLength.Location = New System.Drawing.Point(291, 16)
        Me.lblCrotchLength.Name = "lblCrotchLength"
        Me.lblCrotchLength.Size = New System.Drawing.Size(101, 14)
        Me.lblCrotchLength.TabIndex = 77
        Me.lblCrotchLength.Text = "Crotch Length:"
        '
        'txtCrotchLength
        '
        Me.txtCrotchLength.AcceptsReturn = True
        Me.txtCrotchLength.CharacterOnly = False
        Me.txtCrotchLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCrotchLength.EnterKey = True
        Me.txtCrotchLength.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.txtCrotchLength.Location = New System.Drawing.Point(463, 15)
        Me.txtCrotchLength.Mandatory = False
        Me.txtCrotchLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCrotchLength.Name = "txtCrotchLength"
        Me.txtCrotchLength.NumericOnly = True
        Me.txtCrotchLength.ReplaceApostrophe = False
        Me.txtCrotchLength.ReplaceChar = False
        Me.txtCrotchLength.ReplacePeriod = False
        Me.txtCrotchLength.SelectAllText = False
        Me.txtCrotchLength.ShortcutsEnabled = False
        Me.txtCrotchLength.Size = New System.Drawing.Size(72, 22)
        Me.txtCrotchLength.TabIndex = 9
        Me.txtCrotchLength.Tag = "8"
        Me.txtCrotchLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBraSize
        '
        Me.lblBraSize.AutoSize = True
        Me.lblBraSize.BackColor = System.Drawing.Color.Transparent
        Me.lblBraSize.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBraSize.ForeColor = System.Drawing.Color.Black
        Me.lblBraSize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraSize.Location = New System.Drawing.Point(16, 70)
        Me.lblBraSize.Name = "lblBraSize"
        Me.lblBraSize.Size = New System.Drawing.Size(96, 16)
        Me.lblBraSize.TabIndex = 75
        Me.lblBraSize.Text = "Bra Cup Size:"
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.BackColor = System.Drawing.Color.Transparent
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblHeight.ForeColor = System.Drawing.Color.Black
        Me.lblHeight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHeight.Location = New System.Drawing.Point(291, 103)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(53, 14)
        Me.lblHeight.TabIndex = 73
        Me.lblHeight.Text = "Height:"
        '
        'lblHip
        '
        Me.lblHip.AutoSize = True
        Me.lblHip.BackColor = System.Drawing.Color.Transparent
        Me.lblHip.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblHip.ForeColor = System.Drawing.Color.Black
        Me.lblHip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHip.Location = New System.Drawing.Point(14, 188)
        Me.lblHip.Name = "lblHip"
        Me.lblHip.Size = New System.Drawing.Size(125, 14)
        Me.lblHip.TabIndex = 72
        Me.lblHip.Text = "Hip Circumference:"
        '
        'lblWaist
        '
        Me.lblWaist.AutoSize = True
        Me.lblWaist.BackColor = System.Drawing.Color.Transparent
        Me.lblWaist.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblWaist.ForeColor = System.Drawing.Color.Black
        Me.lblWaist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWaist.Location = New System.Drawing.Point(14, 160)
        Me.lblWaist.Name = "lblWaist"
        Me.lblWaist.Size = New System.Drawing.Size(97, 14)
        Me.lblWaist.TabIndex = 71
        Me.lblWaist.Text = "Natural Waist:"
        '
        'lblNeck
        '
        Me.lblNeck.AutoSize = True
        Me.lblNeck.BackColor = System.Drawing.Color.Transparent
        Me.lblNeck.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblNeck.ForeColor = System.Drawing.Color.Black
        Me.lblNeck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNeck.Location = New System.Drawing.Point(14, 132)
        Me.lblNeck.Name = "lblNeck"
        Me.lblNeck.Size = New System.Drawing.Size(135, 14)
        Me.lblNeck.TabIndex = 70
        Me.lblNeck.Text = "Neck Circumference:"
        '
        'lblBWidth
        '
        Me.lblBWidth.AutoSize = True
        Me.lblBWidth.BackColor = System.Drawing.Color.Transparent
        Me.lblBWidth.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblBWidth.ForeColor = System.Drawing.Color.Black
        Me.lblBWidth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBWidth.Location = New System.Drawing.Point(14, 75)
        Me.lblBWidth.Name = "lblBWidth"
        Me.lblBWidth.Size = New System.Drawing.Size(142, 14)
        Me.lblBWidth.TabIndex = 69
        Me.lblBWidth.Text = "Back Shoulder Width:"
        '
        'lblChest
        '
        Me.lblChest.AutoSize = True
        Me.lblChest.BackColor = System.Drawing.Color.Transparent
        Me.lblChest.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblChest.ForeColor = System.Drawing.Color.Black
        Me.lblChest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChest.Location = New System.Drawing.Point(14, 18)
        Me.lblChest.Name = "lblChest"
        Me.lblChest.Size = New System.Drawing.Size(142, 14)
        Me.lblChest.TabIndex = 68
        Me.lblChest.Text = "Chest Circumference:"
        '
        'txtHeight
        '
        Me.txtHeight.CharacterOnly = False
        Me.txtHeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHeight.EnterKey = True
        Me.txtHeight.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtHeight.ForeColor = System.Drawing.Color.Black
        Me.txtHeight.Location = New System.Drawing.Point(464, 102)
        Me.txtHeight.Mandatory = False
        Me.txtHeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.NumericOnly = True
        Me.txtHeight.ReplaceApostrophe = False
        Me.txtHeight.ReplaceChar = False
        Me.txtHeight.ReplacePeriod = False
        Me.txtHeight.SelectAllText = False
        Me.txtHeight.ShortcutsEnabled = False
        Me.txtHeight.Size = New System.Drawing.Size(72, 22)
        Me.txtHeight.TabIndex = 12
        Me.txtHeight.Tag = "11"
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHip
        '
        Me.txtHip.CharacterOnly = False
        Me.txtHip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHip.EnterKey = True
        Me.txtHip.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtHip.ForeColor = System.Drawing.Color.Black
        Me.txtHip.Location = New System.Drawing.Point(186, 187)
        Me.txtHip.Mandatory = False
        Me.txtHip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHip.Name = "txtHip"
        Me.txtHip.NumericOnly = True
        Me.txtHip.ReplaceApostrophe = False
        Me.txtHip.ReplaceChar = False
        Me.txtHip.ReplacePeriod = False
        Me.txtHip.SelectAllText = False
        Me.txtHip.ShortcutsEnabled = False
        Me.txtHip.Size = New System.Drawing.Size(72, 22)
        Me.txtHip.TabIndex = 8
        Me.txtHip.Tag = "7"
        Me.txtHip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWaist
        '
        Me.txtWaist.CharacterOnly = False
        Me.txtWaist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWaist.EnterKey = True
        Me.txtWaist.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtWaist.ForeColor = System.Drawing.Color.Black
        Me.txtWaist.Location = New System.Drawing.Point(186, 159)
        Me.txtWaist.Mandatory = False
        Me.txtWaist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWaist.Name = "txtWaist"
        Me.txtWaist.NumericOnly = True
        Me.txtWaist.ReplaceApostrophe = False
        Me.txtWaist.ReplaceChar = False
        Me.txtWaist.ReplacePeriod = False
        Me.txtWaist.SelectAllText = False
        Me.txtWaist.ShortcutsEnabled = False
        Me.txtWaist.Size = New System.Drawing.Size(72, 22)
        Me.txtWaist.TabIndex = 7
        Me.txtWaist.Tag = "6"
        Me.txtWaist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNeck
        '
        Me.txtNeck.CharacterOnly = False
        Me.txtNeck.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNeck.EnterKey = True
        Me.txtNeck.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtNeck.ForeColor = System.Drawing.Color.Black
        Me.txtNeck.Location = New System.Drawing.Point(186, 131)
        Me.txtNeck.Mandatory = False
        Me.txtNeck.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNeck.Name = "txtNeck"
        Me.txtNeck.NumericOnly = True
        Me.txtNeck.ReplaceApostrophe = False
        Me.txtNeck.ReplaceChar = False
        Me.txtNeck.ReplacePeriod = False
        Me.txtNeck.SelectAllText = False
        Me.txtNeck.ShortcutsEnabled = False
        Me.txtNeck.Size = New System.Drawing.Size(72, 22)
        Me.txtNeck.TabIndex = 6
        Me.txtNeck.Tag = "5"
        Me.txtNeck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBWidth
        '
        Me.txtBWidth.CharacterOnly = False
        Me.txtBWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBWidth.EnterKey = True
        Me.txtBWidth.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBWidth.ForeColor = System.Drawing.Color.Black
        Me.txtBWidth.Location = New System.Drawing.Point(185, 74)
        Me.txtBWidth.Mandatory = False
        Me.txtBWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBWidth.Name = "txtBWidth"
        Me.txtBWidth.NumericOnly = True
        Me.txtBWidth.ReplaceApostrophe = False
        Me.txtBWidth.ReplaceChar = False
        Me.txtBWidth.ReplacePeriod = False
        Me.txtBWidth.SelectAllText = False
        Me.txtBWidth.ShortcutsEnabled = False
        Me.txtBWidth.Size = New System.Drawing.Size(72, 22)
        Me.txtBWidth.TabIndex = 4
        Me.txtBWidth.Tag = "3"
        Me.txtBWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChest
        '
        Me.txtChest.CharacterOnly = False
        Me.txtChest.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtChest.EnterKey = True
        Me.txtChest.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChest.ForeColor = System.Drawing.Color.Black
        Me.txtChest.Location = New System.Drawing.Point(185, 15)
        Me.txtChest.Mandatory = False
        Me.txtChest.MandatoryColor = System.Drawing.Color.Empty
        Me.txtChest.Name = "txtChest"
        Me.txtChest.NumericOnly = True
        Me.txtChest.ReplaceApostrophe = False
        Me.txtChest.ReplaceChar = False
        Me.txtChest.ReplacePeriod = False
        Me.txtChest.SelectAllText = False
        Me.txtChest.ShortcutsEnabled = False
        Me.txtChest.Size = New System.Drawing.Size(72, 22)
        Me.txtChest.TabIndex = 2
        Me.txtChest.Tag = "1"
        Me.txtChest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDB
        '
        Me.btnDB.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDB.Appearance.Options.UseFont = True
        Me.btnDB.Location = New System.Drawing.Point(948, 638)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Size = New System.Drawing.Size(81, 35)
        Me.btnDB.TabIndex = 168
        Me.btnDB.Tag = "0"
        Me.btnDB.Text = "DB"
        Me.btnDB.Visible = False
        '
        'btnUnits
        '
        Me.btnUnits.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnits.Appearance.Options.UseFont = True
        Me.btnUnits.Location = New System.Drawing.Point(948, 679)
        Me.btnUnits.Name = "btnUnits"
        Me.btnUnits.Size = New System.Drawing.Size(81, 35)
        Me.btnUnits.TabIndex = 166
        Me.btnUnits.Tag = "0"
        Me.btnUnits.Text = "IN"
        Me.btnUnits.Visible = False
        '
        'btnInCM
        '
        Me.btnInCM.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInCM.Appearance.Options.UseFont = True
        Me.btnInCM.Location = New System.Drawing.Point(1035, 679)
        Me.btnInCM.Name = "btnInCM"
        Me.btnInCM.Size = New System.Drawing.Size(96, 35)
        Me.btnInCM.TabIndex = 165
        Me.btnInCM.Tag = "0"
        Me.btnInCM.Text = "In>CM"
        Me.btnInCM.Visible = False
        '
        'btnCmIn
        '
        Me.btnCmIn.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCmIn.Appearance.Options.UseFont = True
        Me.btnCmIn.Location = New System.Drawing.Point(1035, 638)
        Me.btnCmIn.Name = "btnCmIn"
        Me.btnCmIn.Size = New System.Drawing.Size(96, 35)
        Me.btnCmIn.TabIndex = 164
        Me.btnCmIn.Tag = "0"
        Me.btnCmIn.Text = "CM>In"
        Me.btnCmIn.Visible = False
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.webMeasuresHelp)
        Me.GroupControl5.Location = New System.Drawing.Point(935, 13)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(382, 603)
        Me.GroupControl5.TabIndex = 82
        '
        'webMeasuresHelp
        '
        Me.webMeasuresHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMeasuresHelp.IsWebBrowserContextMenuEnabled = False
        Me.webMeasuresHelp.Location = New System.Drawing.Point(2, 22)
        Me.webMeasuresHelp.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webMeasuresHelp.Name = "webMeasuresHelp"
        Me.webMeasuresHelp.Size = New System.Drawing.Size(378, 579)
        Me.webMeasuresHelp.TabIndex = 75
        '
        'tabMeas
        '
        Me.tabMeas.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabMeas.Appearance.Options.UseFont = True
        Me.tabMeas.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeas.AppearancePage.Header.Options.UseFont = True
        Me.tabMeas.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabMeas.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabMeas.Location = New System.Drawing.Point(17, 3)
        Me.tabMeas.Name = "tabMeas"
        Me.tabMeas.SelectedTabPage = Me.tabMeasurements
        Me.tabMeas.Size = New System.Drawing.Size(1342, 797)
        Me.tabMeas.TabIndex = 0
        Me.tabMeas.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabMeasurements, Me.tabData, Me.tabPhotos, Me.tabSummary})
        '
        'tabMeasurements
        '
        Me.tabMeasurements.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabMeasurements.Appearance.Header.Options.UseFont = True
        Me.tabMeasurements.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabMeasurements.Appearance.HeaderActive.Options.UseFont = True
        Me.tabMeasurements.Controls.Add(Me.GroupControl4)
        Me.tabMeasurements.Controls.Add(Me.btnCmIn)
        Me.tabMeasurements.Controls.Add(Me.btnInCM)
        Me.tabMeasurements.Controls.Add(Me.btnUnits)
        Me.tabMeasurements.Controls.Add(Me.GroupControl2)
        Me.tabMeasurements.Controls.Add(Me.btnDB)
        Me.tabMeasurements.Controls.Add(Me.lstCharts)
        Me.tabMeasurements.Controls.Add(Me.chkChartActive)
        Me.tabMeasurements.Controls.Add(Me.GroupControl1)
        Me.tabMeasurements.Controls.Add(Me.GroupControl5)
        Me.tabMeasurements.ImageOptions.Image = CType(resources.GetObject("tabMeasurements.ImageOptions.Image"), System.Drawing.Image)
        Me.tabMeasurements.Name = "tabMeasurements"
        Me.tabMeasurements.Size = New System.Drawing.Size(1340, 753)
        Me.tabMeasurements.Text = "Measurements"
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.txtNotes)
        Me.GroupControl4.Location = New System.Drawing.Point(350, 288)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(561, 259)
        Me.GroupControl4.TabIndex = 173
        Me.GroupControl4.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = False
        Me.txtNotes.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtNotes.Location = New System.Drawing.Point(2, 25)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNotes.MaxLength = 1000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = True
        Me.txtNotes.ReplaceChar = False
        Me.txtNotes.ReplacePeriod = False
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.SelectAllText = False
        Me.txtNotes.Size = New System.Drawing.Size(557, 232)
        Me.txtNotes.TabIndex = 8
        Me.txtNotes.Tag = "0"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(210, 156)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.CutToolStripMenuItem.Tag = "0"
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.CopyToolStripMenuItem.Tag = "1"
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.PasteToolStripMenuItem.Tag = "2"
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(209, 38)
        Me.SelectAllToolStripMenuItem.Tag = "3"
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(350, 13)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(561, 259)
        Me.GroupControl2.TabIndex = 170
        Me.GroupControl2.Text = "Required Measurements"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.cmbAge)
        Me.XtraScrollableControl2.Controls.Add(Me.lblAge)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl2.Controls.Add(Me.txtBSlope)
        Me.XtraScrollableControl2.Controls.Add(Me.chkSeated)
        Me.XtraScrollableControl2.Controls.Add(Me.Label14)
        Me.XtraScrollableControl2.Controls.Add(Me.txtShWrist)
        Me.XtraScrollableControl2.Controls.Add(Me.Label10)
        Me.XtraScrollableControl2.Controls.Add(Me.lblChest)
        Me.XtraScrollableControl2.Controls.Add(Me.txtHeight)
        Me.XtraScrollableControl2.Controls.Add(Me.lblCrotchLength)
        Me.XtraScrollableControl2.Controls.Add(Me.txtBWidth)
        Me.XtraScrollableControl2.Controls.Add(Me.txtNeck)
        Me.XtraScrollableControl2.Controls.Add(Me.lblBWidth)
        Me.XtraScrollableControl2.Controls.Add(Me.txtChest)
        Me.XtraScrollableControl2.Controls.Add(Me.txtWaist)
        Me.XtraScrollableControl2.Controls.Add(Me.lblHip)
        Me.XtraScrollableControl2.Controls.Add(Me.txtBicep)
        Me.XtraScrollableControl2.Controls.Add(Me.txtCrotchLength)
        Me.XtraScrollableControl2.Controls.Add(Me.txtCb)
        Me.XtraScrollableControl2.Controls.Add(Me.lblWaist)
        Me.XtraScrollableControl2.Controls.Add(Me.lblCb)
        Me.XtraScrollableControl2.Controls.Add(Me.lblBicep)
        Me.XtraScrollableControl2.Controls.Add(Me.lblHeight)
        Me.XtraScrollableControl2.Controls.Add(Me.lblNeck)
        Me.XtraScrollableControl2.Controls.Add(Me.txtHip)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(557, 232)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'cmbAge
        '
        Me.cmbAge.EditValue = ""
        Me.cmbAge.Location = New System.Drawing.Point(464, 133)
        Me.cmbAge.Name = "cmbAge"
        Me.cmbAge.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbAge.Properties.Appearance.Options.UseFont = True
        Me.cmbAge.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAge.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbAge.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAge.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAge.Size = New System.Drawing.Size(70, 20)
        Me.cmbAge.TabIndex = 386
        Me.cmbAge.TabStop = False
        Me.cmbAge.Tag = "21"
        '
        'lblAge
        '
        Me.lblAge.AutoSize = True
        Me.lblAge.BackColor = System.Drawing.Color.Transparent
        Me.lblAge.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblAge.ForeColor = System.Drawing.Color.Black
        Me.lblAge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAge.Location = New System.Drawing.Point(291, 134)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(36, 14)
        Me.lblAge.TabIndex = 387
        Me.lblAge.Text = "Age:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(295, 173)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(125, 2)
        Me.LabelControl11.TabIndex = 380
        '
        'txtBSlope
        '
        Me.txtBSlope.CharacterOnly = False
        Me.txtBSlope.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBSlope.EnterKey = True
        Me.txtBSlope.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBSlope.ForeColor = System.Drawing.Color.Black
        Me.txtBSlope.Location = New System.Drawing.Point(185, 102)
        Me.txtBSlope.Mandatory = False
        Me.txtBSlope.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBSlope.Name = "txtBSlope"
        Me.txtBSlope.NumericOnly = True
        Me.txtBSlope.ReplaceApostrophe = False
        Me.txtBSlope.ReplaceChar = False
        Me.txtBSlope.ReplacePeriod = False
        Me.txtBSlope.SelectAllText = False
        Me.txtBSlope.ShortcutsEnabled = False
        Me.txtBSlope.Size = New System.Drawing.Size(72, 22)
        Me.txtBSlope.TabIndex = 5
        Me.txtBSlope.Tag = "4"
        Me.txtBSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSeated
        '
        Me.chkSeated.Location = New System.Drawing.Point(293, 183)
        Me.chkSeated.Name = "chkSeated"
        Me.chkSeated.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkSeated.Properties.Appearance.Options.UseFont = True
        Me.chkSeated.Properties.Caption = "Seated Figure"
        Me.chkSeated.Size = New System.Drawing.Size(147, 19)
        Me.chkSeated.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(14, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 14)
        Me.Label14.TabIndex = 172
        Me.Label14.Text = "Back Shoulder Slope:"
        '
        'txtShWrist
        '
        Me.txtShWrist.CharacterOnly = False
        Me.txtShWrist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtShWrist.EnterKey = True
        Me.txtShWrist.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtShWrist.ForeColor = System.Drawing.Color.Black
        Me.txtShWrist.Location = New System.Drawing.Point(464, 44)
        Me.txtShWrist.Mandatory = False
        Me.txtShWrist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShWrist.Name = "txtShWrist"
        Me.txtShWrist.NumericOnly = True
        Me.txtShWrist.ReplaceApostrophe = False
        Me.txtShWrist.ReplaceChar = False
        Me.txtShWrist.ReplacePeriod = False
        Me.txtShWrist.SelectAllText = False
        Me.txtShWrist.ShortcutsEnabled = False
        Me.txtShWrist.Size = New System.Drawing.Size(71, 22)
        Me.txtShWrist.TabIndex = 10
        Me.txtShWrist.Tag = "9"
        Me.txtShWrist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(291, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 14)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "Shoulder to Wrist:"
        '
        'tabData
        '
        Me.tabData.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabData.Appearance.Header.Options.UseFont = True
        Me.tabData.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabData.Appearance.HeaderActive.Options.UseFont = True
        Me.tabData.Controls.Add(Me.GroupControl3)
        Me.tabData.Controls.Add(Me.grpNotes)
        Me.tabData.ImageOptions.Image = CType(resources.GetObject("tabData.ImageOptions.Image"), System.Drawing.Image)
        Me.tabData.Name = "tabData"
        Me.tabData.Size = New System.Drawing.Size(1340, 753)
        Me.tabData.Text = "Optional Data"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.webOptional)
        Me.GroupControl3.Location = New System.Drawing.Point(672, 8)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(385, 543)
        Me.GroupControl3.TabIndex = 151
        '
        'webOptional
        '
        Me.webOptional.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webOptional.IsWebBrowserContextMenuEnabled = False
        Me.webOptional.Location = New System.Drawing.Point(2, 22)
        Me.webOptional.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webOptional.Name = "webOptional"
        Me.webOptional.Size = New System.Drawing.Size(381, 519)
        Me.webOptional.TabIndex = 75
        '
        'grpNotes
        '
        Me.grpNotes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpNotes.Appearance.Options.UseBackColor = True
        Me.grpNotes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNotes.AppearanceCaption.Options.UseFont = True
        Me.grpNotes.Controls.Add(Me.t)
        Me.grpNotes.Location = New System.Drawing.Point(9, 8)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(656, 543)
        Me.grpNotes.TabIndex = 150
        '
        't
        '
        Me.t.Appearance.BackColor = System.Drawing.Color.White
        Me.t.Appearance.Options.UseBackColor = True
        Me.t.Controls.Add(Me.Label2)
        Me.t.Controls.Add(Me.chkSaveLabels)
        Me.t.Controls.Add(Me.Label35)
        Me.t.Controls.Add(Me.txtFloorLength)
        Me.t.Controls.Add(Me.Label32)
        Me.t.Controls.Add(Me.txtKneeLength)
        Me.t.Controls.Add(Me.Label31)
        Me.t.Controls.Add(Me.txtSideseamFloor)
        Me.t.Controls.Add(Me.Label29)
        Me.t.Controls.Add(Me.txtHighHipCir)
        Me.t.Controls.Add(Me.Label24)
        Me.t.Controls.Add(Me.txtElbowLength)
        Me.t.Controls.Add(Me.Label19)
        Me.t.Controls.Add(Me.txtKneeDepth)
        Me.t.Controls.Add(Me.Label15)
        Me.t.Controls.Add(Me.txtUnderBust)
        Me.t.Controls.Add(Me.Label9)
        Me.t.Controls.Add(Me.Label5)
        Me.t.Controls.Add(Me.txtInseamLength)
        Me.t.Controls.Add(Me.Label4)
        Me.t.Controls.Add(Me.txtWristLength)
        Me.t.Controls.Add(Me.Label3)
        Me.t.Controls.Add(Me.txtShortLength)
        Me.t.Controls.Add(Me.txtMeas10)
        Me.t.Controls.Add(Me.txtMeas9)
        Me.t.Controls.Add(Me.Label11)
        Me.t.Controls.Add(Me.Label12)
        Me.t.Controls.Add(Me.txtMeas8)
        Me.t.Controls.Add(Me.lblMeas10)
        Me.t.Controls.Add(Me.txtMeas1)
        Me.t.Controls.Add(Me.txtMeas6)
        Me.t.Controls.Add(Me.lblMeas9)
        Me.t.Controls.Add(Me.txtMeas7)
        Me.t.Controls.Add(Me.lblMeas8)
        Me.t.Controls.Add(Me.lblMeas6)
        Me.t.Controls.Add(Me.txtMeas5)
        Me.t.Controls.Add(Me.lblMeas5)
        Me.t.Controls.Add(Me.txtMeas4)
        Me.t.Controls.Add(Me.lblMeas7)
        Me.t.Controls.Add(Me.txtMeas3)
        Me.t.Controls.Add(Me.lblMeas3)
        Me.t.Controls.Add(Me.txtMeas2)
        Me.t.Controls.Add(Me.lblMeas4)
        Me.t.Controls.Add(Me.lblMeas2)
        Me.t.Controls.Add(Me.lblMeas1)
        Me.t.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t.Location = New System.Drawing.Point(2, 22)
        Me.t.Name = "t"
        Me.t.Size = New System.Drawing.Size(652, 519)
        Me.t.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(25, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 17)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = "Optional Measurements"
        '
        'chkSaveLabels
        '
        Me.chkSaveLabels.Location = New System.Drawing.Point(338, 424)
        Me.chkSaveLabels.Name = "chkSaveLabels"
        Me.chkSaveLabels.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveLabels.Properties.Appearance.Options.UseFont = True
        Me.chkSaveLabels.Properties.Caption = "Save labels as default"
        Me.chkSaveLabels.Size = New System.Drawing.Size(219, 20)
        Me.chkSaveLabels.TabIndex = 225
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(25, 164)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(181, 16)
        Me.Label35.TabIndex = 224
        Me.Label35.Text = "Center Back/Floor Length:"
        '
        'txtFloorLength
        '
        Me.txtFloorLength.CharacterOnly = False
        Me.txtFloorLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtFloorLength.EnterKey = True
        Me.txtFloorLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFloorLength.ForeColor = System.Drawing.Color.Black
        Me.txtFloorLength.Location = New System.Drawing.Point(222, 159)
        Me.txtFloorLength.Mandatory = False
        Me.txtFloorLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtFloorLength.MaxLength = 25
        Me.txtFloorLength.Name = "txtFloorLength"
        Me.txtFloorLength.NumericOnly = True
        Me.txtFloorLength.ReplaceApostrophe = False
        Me.txtFloorLength.ReplaceChar = False
        Me.txtFloorLength.ReplacePeriod = False
        Me.txtFloorLength.SelectAllText = False
        Me.txtFloorLength.ShortcutsEnabled = False
        Me.txtFloorLength.Size = New System.Drawing.Size(58, 23)
        Me.txtFloorLength.TabIndex = 19
        Me.txtFloorLength.Tag = "3"
        Me.txtFloorLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(25, 132)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(181, 16)
        Me.Label32.TabIndex = 218
        Me.Label32.Text = "Center Back/Knee Length:"
        '
        'txtKneeLength
        '
        Me.txtKneeLength.CharacterOnly = False
        Me.txtKneeLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtKneeLength.EnterKey = True
        Me.txtKneeLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKneeLength.ForeColor = System.Drawing.Color.Black
        Me.txtKneeLength.Location = New System.Drawing.Point(222, 128)
        Me.txtKneeLength.Mandatory = False
        Me.txtKneeLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtKneeLength.MaxLength = 25
        Me.txtKneeLength.Name = "txtKneeLength"
        Me.txtKneeLength.NumericOnly = True
        Me.txtKneeLength.ReplaceApostrophe = False
        Me.txtKneeLength.ReplaceChar = False
        Me.txtKneeLength.ReplacePeriod = False
        Me.txtKneeLength.SelectAllText = False
        Me.txtKneeLength.ShortcutsEnabled = False
        Me.txtKneeLength.Size = New System.Drawing.Size(58, 23)
        Me.txtKneeLength.TabIndex = 18
        Me.txtKneeLength.Tag = "2"
        Me.txtKneeLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(25, 257)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(131, 16)
        Me.Label31.TabIndex = 216
        Me.Label31.Text = "Sideseam to Floor:"
        '
        'txtSideseamFloor
        '
        Me.txtSideseamFloor.CharacterOnly = False
        Me.txtSideseamFloor.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSideseamFloor.EnterKey = True
        Me.txtSideseamFloor.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSideseamFloor.ForeColor = System.Drawing.Color.Black
        Me.txtSideseamFloor.Location = New System.Drawing.Point(222, 253)
        Me.txtSideseamFloor.Mandatory = False
        Me.txtSideseamFloor.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSideseamFloor.MaxLength = 25
        Me.txtSideseamFloor.Name = "txtSideseamFloor"
        Me.txtSideseamFloor.NumericOnly = True
        Me.txtSideseamFloor.ReplaceApostrophe = False
        Me.txtSideseamFloor.ReplaceChar = False
        Me.txtSideseamFloor.ReplacePeriod = False
        Me.txtSideseamFloor.SelectAllText = False
        Me.txtSideseamFloor.ShortcutsEnabled = False
        Me.txtSideseamFloor.Size = New System.Drawing.Size(58, 23)
        Me.txtSideseamFloor.TabIndex = 22
        Me.txtSideseamFloor.Tag = "6"
        Me.txtSideseamFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(25, 322)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(179, 16)
        Me.Label29.TabIndex = 212
        Me.Label29.Text = "Low Waist Circumference:"
        '
        'txtHighHipCir
        '
        Me.txtHighHipCir.CharacterOnly = False
        Me.txtHighHipCir.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHighHipCir.EnterKey = True
        Me.txtHighHipCir.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighHipCir.ForeColor = System.Drawing.Color.Black
        Me.txtHighHipCir.Location = New System.Drawing.Point(222, 315)
        Me.txtHighHipCir.Mandatory = False
        Me.txtHighHipCir.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHighHipCir.MaxLength = 25
        Me.txtHighHipCir.Name = "txtHighHipCir"
        Me.txtHighHipCir.NumericOnly = True
        Me.txtHighHipCir.ReplaceApostrophe = False
        Me.txtHighHipCir.ReplaceChar = False
        Me.txtHighHipCir.ReplacePeriod = False
        Me.txtHighHipCir.SelectAllText = False
        Me.txtHighHipCir.ShortcutsEnabled = False
        Me.txtHighHipCir.Size = New System.Drawing.Size(58, 23)
        Me.txtHighHipCir.TabIndex = 26
        Me.txtHighHipCir.Tag = "8"
        Me.txtHighHipCir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(25, 352)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(137, 16)
        Me.Label24.TabIndex = 202
        Me.Label24.Text = "Underarm to Elbow:"
        '
        'txtElbowLength
        '
        Me.txtElbowLength.CharacterOnly = False
        Me.txtElbowLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtElbowLength.EnterKey = True
        Me.txtElbowLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElbowLength.ForeColor = System.Drawing.Color.Black
        Me.txtElbowLength.Location = New System.Drawing.Point(222, 346)
        Me.txtElbowLength.Mandatory = False
        Me.txtElbowLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtElbowLength.MaxLength = 25
        Me.txtElbowLength.Name = "txtElbowLength"
        Me.txtElbowLength.NumericOnly = True
        Me.txtElbowLength.ReplaceApostrophe = False
        Me.txtElbowLength.ReplaceChar = False
        Me.txtElbowLength.ReplacePeriod = False
        Me.txtElbowLength.SelectAllText = False
        Me.txtElbowLength.ShortcutsEnabled = False
        Me.txtElbowLength.Size = New System.Drawing.Size(58, 23)
        Me.txtElbowLength.TabIndex = 27
        Me.txtElbowLength.Tag = "9"
        Me.txtElbowLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(25, 225)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 16)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "Knee Depth:"
        '
        'txtKneeDepth
        '
        Me.txtKneeDepth.CharacterOnly = False
        Me.txtKneeDepth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtKneeDepth.EnterKey = True
        Me.txtKneeDepth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKneeDepth.ForeColor = System.Drawing.Color.Black
        Me.txtKneeDepth.Location = New System.Drawing.Point(222, 221)
        Me.txtKneeDepth.Mandatory = False
        Me.txtKneeDepth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtKneeDepth.MaxLength = 25
        Me.txtKneeDepth.Name = "txtKneeDepth"
        Me.txtKneeDepth.NumericOnly = True
        Me.txtKneeDepth.ReplaceApostrophe = False
        Me.txtKneeDepth.ReplaceChar = False
        Me.txtKneeDepth.ReplacePeriod = False
        Me.txtKneeDepth.SelectAllText = False
        Me.txtKneeDepth.ShortcutsEnabled = False
        Me.txtKneeDepth.Size = New System.Drawing.Size(58, 23)
        Me.txtKneeDepth.TabIndex = 21
        Me.txtKneeDepth.Tag = "5"
        Me.txtKneeDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(25, 291)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(179, 16)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "Underbust Circumference:"
        '
        'txtUnderBust
        '
        Me.txtUnderBust.CharacterOnly = False
        Me.txtUnderBust.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtUnderBust.EnterKey = True
        Me.txtUnderBust.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnderBust.ForeColor = System.Drawing.Color.Black
        Me.txtUnderBust.Location = New System.Drawing.Point(222, 285)
        Me.txtUnderBust.Mandatory = False
        Me.txtUnderBust.MandatoryColor = System.Drawing.Color.Empty
        Me.txtUnderBust.MaxLength = 25
        Me.txtUnderBust.Name = "txtUnderBust"
        Me.txtUnderBust.NumericOnly = True
        Me.txtUnderBust.ReplaceApostrophe = False
        Me.txtUnderBust.ReplaceChar = False
        Me.txtUnderBust.ReplacePeriod = False
        Me.txtUnderBust.SelectAllText = False
        Me.txtUnderBust.ShortcutsEnabled = False
        Me.txtUnderBust.Size = New System.Drawing.Size(58, 23)
        Me.txtUnderBust.TabIndex = 25
        Me.txtUnderBust.Tag = "7"
        Me.txtUnderBust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(12, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(609, 37)
        Me.Label9.TabIndex = 180
        Me.Label9.Text = "Data entered here is optional.  It is not used directly by the program and will n" &
    "ot affect how the patterns draft.  Data can be used as a reference for making de" &
    "sign and fit settings.  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(25, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 16)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "Pant Inseam Length:"
        '
        'txtInseamLength
        '
        Me.txtInseamLength.CharacterOnly = False
        Me.txtInseamLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtInseamLength.EnterKey = True
        Me.txtInseamLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInseamLength.ForeColor = System.Drawing.Color.Black
        Me.txtInseamLength.Location = New System.Drawing.Point(222, 190)
        Me.txtInseamLength.Mandatory = False
        Me.txtInseamLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtInseamLength.MaxLength = 25
        Me.txtInseamLength.Name = "txtInseamLength"
        Me.txtInseamLength.NumericOnly = True
        Me.txtInseamLength.ReplaceApostrophe = False
        Me.txtInseamLength.ReplaceChar = False
        Me.txtInseamLength.ReplacePeriod = False
        Me.txtInseamLength.SelectAllText = False
        Me.txtInseamLength.ShortcutsEnabled = False
        Me.txtInseamLength.Size = New System.Drawing.Size(58, 23)
        Me.txtInseamLength.TabIndex = 20
        Me.txtInseamLength.Tag = "4"
        Me.txtInseamLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(25, 382)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 16)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "Underarm to Wrist:"
        '
        'txtWristLength
        '
        Me.txtWristLength.CharacterOnly = False
        Me.txtWristLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWristLength.EnterKey = True
        Me.txtWristLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWristLength.ForeColor = System.Drawing.Color.Black
        Me.txtWristLength.Location = New System.Drawing.Point(222, 377)
        Me.txtWristLength.Mandatory = False
        Me.txtWristLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWristLength.MaxLength = 25
        Me.txtWristLength.Name = "txtWristLength"
        Me.txtWristLength.NumericOnly = True
        Me.txtWristLength.ReplaceApostrophe = False
        Me.txtWristLength.ReplaceChar = False
        Me.txtWristLength.ReplacePeriod = False
        Me.txtWristLength.SelectAllText = False
        Me.txtWristLength.ShortcutsEnabled = False
        Me.txtWristLength.Size = New System.Drawing.Size(58, 23)
        Me.txtWristLength.TabIndex = 28
        Me.txtWristLength.Tag = "10"
        Me.txtWristLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(25, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 16)
        Me.Label3.TabIndex = 169
        Me.Label3.Text = "Center Back/Top Length:"
        '
        'txtShortLength
        '
        Me.txtShortLength.CharacterOnly = False
        Me.txtShortLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtShortLength.EnterKey = True
        Me.txtShortLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortLength.ForeColor = System.Drawing.Color.Black
        Me.txtShortLength.Location = New System.Drawing.Point(222, 97)
        Me.txtShortLength.Mandatory = False
        Me.txtShortLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShortLength.MaxLength = 25
        Me.txtShortLength.Name = "txtShortLength"
        Me.txtShortLength.NumericOnly = True
        Me.txtShortLength.ReplaceApostrophe = False
        Me.txtShortLength.ReplaceChar = False
        Me.txtShortLength.ReplacePeriod = False
        Me.txtShortLength.SelectAllText = False
        Me.txtShortLength.ShortcutsEnabled = False
        Me.txtShortLength.Size = New System.Drawing.Size(58, 23)
        Me.txtShortLength.TabIndex = 17
        Me.txtShortLength.Tag = "1"
        Me.txtShortLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMeas10
        '
        Me.txtMeas10.CharacterOnly = False
        Me.txtMeas10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas10.EnterKey = True
        Me.txtMeas10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas10.ForeColor = System.Drawing.Color.Black
        Me.txtMeas10.Location = New System.Drawing.Point(557, 378)
        Me.txtMeas10.Mandatory = False
        Me.txtMeas10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas10.MaxLength = 25
        Me.txtMeas10.Name = "txtMeas10"
        Me.txtMeas10.NumericOnly = True
        Me.txtMeas10.ReplaceApostrophe = False
        Me.txtMeas10.ReplaceChar = True
        Me.txtMeas10.ReplacePeriod = False
        Me.txtMeas10.SelectAllText = False
        Me.txtMeas10.ShortcutsEnabled = False
        Me.txtMeas10.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas10.TabIndex = 48
        Me.txtMeas10.Tag = "10"
        Me.txtMeas10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMeas9
        '
        Me.txtMeas9.CharacterOnly = False
        Me.txtMeas9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas9.EnterKey = True
        Me.txtMeas9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas9.ForeColor = System.Drawing.Color.Black
        Me.txtMeas9.Location = New System.Drawing.Point(557, 347)
        Me.txtMeas9.Mandatory = False
        Me.txtMeas9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas9.MaxLength = 25
        Me.txtMeas9.Name = "txtMeas9"
        Me.txtMeas9.NumericOnly = True
        Me.txtMeas9.ReplaceApostrophe = False
        Me.txtMeas9.ReplaceChar = True
        Me.txtMeas9.ReplacePeriod = False
        Me.txtMeas9.SelectAllText = False
        Me.txtMeas9.ShortcutsEnabled = False
        Me.txtMeas9.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas9.TabIndex = 46
        Me.txtMeas9.Tag = "9"
        Me.txtMeas9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(553, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 160
        Me.Label11.Text = "Meas."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(335, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(166, 17)
        Me.Label12.TabIndex = 159
        Me.Label12.Text = "Measurement Labels"
        '
        'txtMeas8
        '
        Me.txtMeas8.CharacterOnly = False
        Me.txtMeas8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas8.EnterKey = True
        Me.txtMeas8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas8.ForeColor = System.Drawing.Color.Black
        Me.txtMeas8.Location = New System.Drawing.Point(557, 317)
        Me.txtMeas8.Mandatory = False
        Me.txtMeas8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas8.MaxLength = 25
        Me.txtMeas8.Name = "txtMeas8"
        Me.txtMeas8.NumericOnly = True
        Me.txtMeas8.ReplaceApostrophe = False
        Me.txtMeas8.ReplaceChar = False
        Me.txtMeas8.ReplacePeriod = False
        Me.txtMeas8.SelectAllText = False
        Me.txtMeas8.ShortcutsEnabled = False
        Me.txtMeas8.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas8.TabIndex = 44
        Me.txtMeas8.Tag = "8"
        Me.txtMeas8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas10
        '
        Me.lblMeas10.CharacterOnly = False
        Me.lblMeas10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas10.EnterKey = True
        Me.lblMeas10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas10.ForeColor = System.Drawing.Color.Black
        Me.lblMeas10.Location = New System.Drawing.Point(338, 377)
        Me.lblMeas10.Mandatory = False
        Me.lblMeas10.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas10.MaxLength = 25
        Me.lblMeas10.Name = "lblMeas10"
        Me.lblMeas10.NumericOnly = False
        Me.lblMeas10.ReplaceApostrophe = False
        Me.lblMeas10.ReplaceChar = False
        Me.lblMeas10.ReplacePeriod = False
        Me.lblMeas10.SelectAllText = False
        Me.lblMeas10.ShortcutsEnabled = False
        Me.lblMeas10.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas10.TabIndex = 47
        Me.lblMeas10.Tag = "10"
        '
        'txtMeas1
        '
        Me.txtMeas1.CharacterOnly = False
        Me.txtMeas1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas1.EnterKey = True
        Me.txtMeas1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas1.ForeColor = System.Drawing.Color.Black
        Me.txtMeas1.Location = New System.Drawing.Point(557, 97)
        Me.txtMeas1.Mandatory = False
        Me.txtMeas1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas1.MaxLength = 25
        Me.txtMeas1.Multiline = True
        Me.txtMeas1.Name = "txtMeas1"
        Me.txtMeas1.NumericOnly = True
        Me.txtMeas1.ReplaceApostrophe = False
        Me.txtMeas1.ReplaceChar = False
        Me.txtMeas1.ReplacePeriod = False
        Me.txtMeas1.SelectAllText = False
        Me.txtMeas1.ShortcutsEnabled = False
        Me.txtMeas1.Size = New System.Drawing.Size(52, 28)
        Me.txtMeas1.TabIndex = 30
        Me.txtMeas1.Tag = "1"
        Me.txtMeas1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMeas6
        '
        Me.txtMeas6.AcceptsReturn = True
        Me.txtMeas6.CharacterOnly = False
        Me.txtMeas6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas6.EnterKey = True
        Me.txtMeas6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas6.ForeColor = System.Drawing.Color.Black
        Me.txtMeas6.Location = New System.Drawing.Point(557, 253)
        Me.txtMeas6.Mandatory = False
        Me.txtMeas6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas6.MaxLength = 25
        Me.txtMeas6.Name = "txtMeas6"
        Me.txtMeas6.NumericOnly = True
        Me.txtMeas6.ReplaceApostrophe = False
        Me.txtMeas6.ReplaceChar = False
        Me.txtMeas6.ReplacePeriod = False
        Me.txtMeas6.SelectAllText = False
        Me.txtMeas6.ShortcutsEnabled = False
        Me.txtMeas6.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas6.TabIndex = 40
        Me.txtMeas6.Tag = "6"
        Me.txtMeas6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas9
        '
        Me.lblMeas9.CharacterOnly = False
        Me.lblMeas9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas9.EnterKey = True
        Me.lblMeas9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas9.ForeColor = System.Drawing.Color.Black
        Me.lblMeas9.Location = New System.Drawing.Point(338, 346)
        Me.lblMeas9.Mandatory = False
        Me.lblMeas9.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas9.MaxLength = 25
        Me.lblMeas9.Name = "lblMeas9"
        Me.lblMeas9.NumericOnly = False
        Me.lblMeas9.ReplaceApostrophe = False
        Me.lblMeas9.ReplaceChar = False
        Me.lblMeas9.ReplacePeriod = False
        Me.lblMeas9.SelectAllText = False
        Me.lblMeas9.ShortcutsEnabled = False
        Me.lblMeas9.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas9.TabIndex = 45
        Me.lblMeas9.Tag = "9"
        '
        'txtMeas7
        '
        Me.txtMeas7.CharacterOnly = False
        Me.txtMeas7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas7.EnterKey = True
        Me.txtMeas7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas7.ForeColor = System.Drawing.Color.Black
        Me.txtMeas7.Location = New System.Drawing.Point(557, 286)
        Me.txtMeas7.Mandatory = False
        Me.txtMeas7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas7.MaxLength = 25
        Me.txtMeas7.Name = "txtMeas7"
        Me.txtMeas7.NumericOnly = True
        Me.txtMeas7.ReplaceApostrophe = False
        Me.txtMeas7.ReplaceChar = False
        Me.txtMeas7.ReplacePeriod = False
        Me.txtMeas7.SelectAllText = False
        Me.txtMeas7.ShortcutsEnabled = False
        Me.txtMeas7.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas7.TabIndex = 42
        Me.txtMeas7.Tag = "7"
        Me.txtMeas7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas8
        '
        Me.lblMeas8.CharacterOnly = False
        Me.lblMeas8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas8.EnterKey = True
        Me.lblMeas8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas8.ForeColor = System.Drawing.Color.Black
        Me.lblMeas8.Location = New System.Drawing.Point(338, 315)
        Me.lblMeas8.Mandatory = False
        Me.lblMeas8.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas8.MaxLength = 25
        Me.lblMeas8.Name = "lblMeas8"
        Me.lblMeas8.NumericOnly = False
        Me.lblMeas8.ReplaceApostrophe = False
        Me.lblMeas8.ReplaceChar = False
        Me.lblMeas8.ReplacePeriod = False
        Me.lblMeas8.SelectAllText = False
        Me.lblMeas8.ShortcutsEnabled = False
        Me.lblMeas8.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas8.TabIndex = 43
        Me.lblMeas8.Tag = "8"
        '
        'lblMeas6
        '
        Me.lblMeas6.CharacterOnly = False
        Me.lblMeas6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas6.EnterKey = True
        Me.lblMeas6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas6.ForeColor = System.Drawing.Color.Black
        Me.lblMeas6.Location = New System.Drawing.Point(338, 253)
        Me.lblMeas6.Mandatory = False
        Me.lblMeas6.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas6.MaxLength = 25
        Me.lblMeas6.Name = "lblMeas6"
        Me.lblMeas6.NumericOnly = False
        Me.lblMeas6.ReplaceApostrophe = False
        Me.lblMeas6.ReplaceChar = False
        Me.lblMeas6.ReplacePeriod = False
        Me.lblMeas6.SelectAllText = False
        Me.lblMeas6.ShortcutsEnabled = False
        Me.lblMeas6.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas6.TabIndex = 39
        Me.lblMeas6.Tag = "6"
        '
        'txtMeas5
        '
        Me.txtMeas5.CharacterOnly = False
        Me.txtMeas5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas5.EnterKey = True
        Me.txtMeas5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas5.ForeColor = System.Drawing.Color.Black
        Me.txtMeas5.Location = New System.Drawing.Point(557, 221)
        Me.txtMeas5.Mandatory = False
        Me.txtMeas5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas5.MaxLength = 25
        Me.txtMeas5.Name = "txtMeas5"
        Me.txtMeas5.NumericOnly = True
        Me.txtMeas5.ReplaceApostrophe = False
        Me.txtMeas5.ReplaceChar = False
        Me.txtMeas5.ReplacePeriod = False
        Me.txtMeas5.SelectAllText = False
        Me.txtMeas5.ShortcutsEnabled = False
        Me.txtMeas5.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas5.TabIndex = 38
        Me.txtMeas5.Tag = "5"
        Me.txtMeas5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas5
        '
        Me.lblMeas5.CharacterOnly = False
        Me.lblMeas5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas5.EnterKey = True
        Me.lblMeas5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas5.ForeColor = System.Drawing.Color.Black
        Me.lblMeas5.Location = New System.Drawing.Point(338, 221)
        Me.lblMeas5.Mandatory = False
        Me.lblMeas5.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas5.MaxLength = 25
        Me.lblMeas5.Name = "lblMeas5"
        Me.lblMeas5.NumericOnly = False
        Me.lblMeas5.ReplaceApostrophe = False
        Me.lblMeas5.ReplaceChar = False
        Me.lblMeas5.ReplacePeriod = False
        Me.lblMeas5.SelectAllText = False
        Me.lblMeas5.ShortcutsEnabled = False
        Me.lblMeas5.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas5.TabIndex = 37
        Me.lblMeas5.Tag = "5"
        '
        'txtMeas4
        '
        Me.txtMeas4.CharacterOnly = False
        Me.txtMeas4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas4.EnterKey = True
        Me.txtMeas4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas4.ForeColor = System.Drawing.Color.Black
        Me.txtMeas4.Location = New System.Drawing.Point(557, 191)
        Me.txtMeas4.Mandatory = False
        Me.txtMeas4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas4.MaxLength = 25
        Me.txtMeas4.Name = "txtMeas4"
        Me.txtMeas4.NumericOnly = True
        Me.txtMeas4.ReplaceApostrophe = False
        Me.txtMeas4.ReplaceChar = False
        Me.txtMeas4.ReplacePeriod = False
        Me.txtMeas4.SelectAllText = False
        Me.txtMeas4.ShortcutsEnabled = False
        Me.txtMeas4.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas4.TabIndex = 36
        Me.txtMeas4.Tag = "4"
        Me.txtMeas4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas7
        '
        Me.lblMeas7.CharacterOnly = False
        Me.lblMeas7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas7.EnterKey = True
        Me.lblMeas7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas7.ForeColor = System.Drawing.Color.Black
        Me.lblMeas7.Location = New System.Drawing.Point(338, 284)
        Me.lblMeas7.Mandatory = False
        Me.lblMeas7.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas7.MaxLength = 25
        Me.lblMeas7.Name = "lblMeas7"
        Me.lblMeas7.NumericOnly = False
        Me.lblMeas7.ReplaceApostrophe = False
        Me.lblMeas7.ReplaceChar = False
        Me.lblMeas7.ReplacePeriod = False
        Me.lblMeas7.SelectAllText = False
        Me.lblMeas7.ShortcutsEnabled = False
        Me.lblMeas7.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas7.TabIndex = 41
        Me.lblMeas7.Tag = "7"
        '
        'txtMeas3
        '
        Me.txtMeas3.CharacterOnly = False
        Me.txtMeas3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas3.EnterKey = True
        Me.txtMeas3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas3.ForeColor = System.Drawing.Color.Black
        Me.txtMeas3.Location = New System.Drawing.Point(557, 161)
        Me.txtMeas3.Mandatory = False
        Me.txtMeas3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas3.MaxLength = 25
        Me.txtMeas3.Name = "txtMeas3"
        Me.txtMeas3.NumericOnly = True
        Me.txtMeas3.ReplaceApostrophe = False
        Me.txtMeas3.ReplaceChar = False
        Me.txtMeas3.ReplacePeriod = False
        Me.txtMeas3.SelectAllText = False
        Me.txtMeas3.ShortcutsEnabled = False
        Me.txtMeas3.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas3.TabIndex = 34
        Me.txtMeas3.Tag = "3"
        Me.txtMeas3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas3
        '
        Me.lblMeas3.CharacterOnly = False
        Me.lblMeas3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas3.EnterKey = True
        Me.lblMeas3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas3.ForeColor = System.Drawing.Color.Black
        Me.lblMeas3.Location = New System.Drawing.Point(338, 161)
        Me.lblMeas3.Mandatory = False
        Me.lblMeas3.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas3.MaxLength = 25
        Me.lblMeas3.Name = "lblMeas3"
        Me.lblMeas3.NumericOnly = False
        Me.lblMeas3.ReplaceApostrophe = False
        Me.lblMeas3.ReplaceChar = False
        Me.lblMeas3.ReplacePeriod = False
        Me.lblMeas3.SelectAllText = False
        Me.lblMeas3.ShortcutsEnabled = False
        Me.lblMeas3.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas3.TabIndex = 33
        Me.lblMeas3.Tag = "3"
        '
        'txtMeas2
        '
        Me.txtMeas2.CharacterOnly = False
        Me.txtMeas2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMeas2.EnterKey = True
        Me.txtMeas2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeas2.ForeColor = System.Drawing.Color.Black
        Me.txtMeas2.Location = New System.Drawing.Point(557, 130)
        Me.txtMeas2.Mandatory = False
        Me.txtMeas2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMeas2.MaxLength = 25
        Me.txtMeas2.Name = "txtMeas2"
        Me.txtMeas2.NumericOnly = True
        Me.txtMeas2.ReplaceApostrophe = False
        Me.txtMeas2.ReplaceChar = False
        Me.txtMeas2.ReplacePeriod = False
        Me.txtMeas2.SelectAllText = False
        Me.txtMeas2.ShortcutsEnabled = False
        Me.txtMeas2.Size = New System.Drawing.Size(52, 23)
        Me.txtMeas2.TabIndex = 32
        Me.txtMeas2.Tag = "2"
        Me.txtMeas2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMeas4
        '
        Me.lblMeas4.CharacterOnly = False
        Me.lblMeas4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas4.EnterKey = True
        Me.lblMeas4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas4.ForeColor = System.Drawing.Color.Black
        Me.lblMeas4.Location = New System.Drawing.Point(338, 190)
        Me.lblMeas4.Mandatory = False
        Me.lblMeas4.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas4.MaxLength = 25
        Me.lblMeas4.Name = "lblMeas4"
        Me.lblMeas4.NumericOnly = False
        Me.lblMeas4.ReplaceApostrophe = False
        Me.lblMeas4.ReplaceChar = False
        Me.lblMeas4.ReplacePeriod = False
        Me.lblMeas4.SelectAllText = False
        Me.lblMeas4.ShortcutsEnabled = False
        Me.lblMeas4.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas4.TabIndex = 35
        Me.lblMeas4.Tag = "4"
        '
        'lblMeas2
        '
        Me.lblMeas2.CharacterOnly = False
        Me.lblMeas2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas2.EnterKey = True
        Me.lblMeas2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas2.ForeColor = System.Drawing.Color.Black
        Me.lblMeas2.Location = New System.Drawing.Point(338, 130)
        Me.lblMeas2.Mandatory = False
        Me.lblMeas2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas2.MaxLength = 25
        Me.lblMeas2.Name = "lblMeas2"
        Me.lblMeas2.NumericOnly = False
        Me.lblMeas2.ReplaceApostrophe = False
        Me.lblMeas2.ReplaceChar = False
        Me.lblMeas2.ReplacePeriod = False
        Me.lblMeas2.SelectAllText = False
        Me.lblMeas2.ShortcutsEnabled = False
        Me.lblMeas2.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas2.TabIndex = 31
        Me.lblMeas2.Tag = "2"
        '
        'lblMeas1
        '
        Me.lblMeas1.CharacterOnly = False
        Me.lblMeas1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblMeas1.EnterKey = True
        Me.lblMeas1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeas1.ForeColor = System.Drawing.Color.Black
        Me.lblMeas1.Location = New System.Drawing.Point(338, 99)
        Me.lblMeas1.Mandatory = False
        Me.lblMeas1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblMeas1.MaxLength = 25
        Me.lblMeas1.Name = "lblMeas1"
        Me.lblMeas1.NumericOnly = False
        Me.lblMeas1.ReplaceApostrophe = False
        Me.lblMeas1.ReplaceChar = True
        Me.lblMeas1.ReplacePeriod = False
        Me.lblMeas1.SelectAllText = False
        Me.lblMeas1.ShortcutsEnabled = False
        Me.lblMeas1.Size = New System.Drawing.Size(199, 23)
        Me.lblMeas1.TabIndex = 29
        Me.lblMeas1.Tag = "1"
        '
        'tabPhotos
        '
        Me.tabPhotos.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabPhotos.Appearance.Header.Options.UseFont = True
        Me.tabPhotos.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabPhotos.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPhotos.Controls.Add(Me.btnSave3)
        Me.tabPhotos.Controls.Add(Me.btnSave2)
        Me.tabPhotos.Controls.Add(Me.btnSave1)
        Me.tabPhotos.Controls.Add(Me.btnClear2)
        Me.tabPhotos.Controls.Add(Me.btnOpen2)
        Me.tabPhotos.Controls.Add(Me.btnClear1)
        Me.tabPhotos.Controls.Add(Me.btnOpen1)
        Me.tabPhotos.Controls.Add(Me.btnClear0)
        Me.tabPhotos.Controls.Add(Me.btnOpen0)
        Me.tabPhotos.Controls.Add(Me.GroupControl8)
        Me.tabPhotos.Controls.Add(Me.GroupControl7)
        Me.tabPhotos.Controls.Add(Me.GroupControl51)
        Me.tabPhotos.ImageOptions.Image = CType(resources.GetObject("tabPhotos.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPhotos.Name = "tabPhotos"
        Me.tabPhotos.Size = New System.Drawing.Size(1340, 753)
        Me.tabPhotos.Text = "Photos"
        '
        'btnSave3
        '
        Me.btnSave3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave3.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave3.Appearance.Options.UseBackColor = True
        Me.btnSave3.Appearance.Options.UseFont = True
        Me.btnSave3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave3.ImageOptions.Image = CType(resources.GetObject("btnSave3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave3.Location = New System.Drawing.Point(856, 22)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(42, 42)
        Me.btnSave3.TabIndex = 176
        Me.btnSave3.Tag = "3"
        Me.btnSave3.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave3.ToolTip = "Save"
        Me.btnSave3.Visible = False
        '
        'btnSave2
        '
        Me.btnSave2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2.Appearance.Options.UseBackColor = True
        Me.btnSave2.Appearance.Options.UseFont = True
        Me.btnSave2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave2.ImageOptions.Image = CType(resources.GetObject("btnSave2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave2.Location = New System.Drawing.Point(524, 22)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(42, 42)
        Me.btnSave2.TabIndex = 175
        Me.btnSave2.Tag = "2"
        Me.btnSave2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave2.ToolTip = "Save"
        Me.btnSave2.Visible = False
        '
        'btnSave1
        '
        Me.btnSave1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave1.Appearance.Options.UseBackColor = True
        Me.btnSave1.Appearance.Options.UseFont = True
        Me.btnSave1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave1.ImageOptions.Image = CType(resources.GetObject("btnSave1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave1.Location = New System.Drawing.Point(177, 22)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(42, 42)
        Me.btnSave1.TabIndex = 174
        Me.btnSave1.Tag = "1"
        Me.btnSave1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave1.ToolTip = "Save"
        Me.btnSave1.Visible = False
        '
        'btnClear2
        '
        Me.btnClear2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear2.Appearance.Options.UseBackColor = True
        Me.btnClear2.Appearance.Options.UseFont = True
        Me.btnClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear2.ImageOptions.Image = CType(resources.GetObject("btnClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClear2.Location = New System.Drawing.Point(973, 22)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(42, 42)
        Me.btnClear2.TabIndex = 164
        Me.btnClear2.Tag = "3"
        Me.btnClear2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear2.ToolTip = "Clear Photo"
        '
        'btnOpen2
        '
        Me.btnOpen2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen2.Appearance.Options.UseBackColor = True
        Me.btnOpen2.Appearance.Options.UseFont = True
        Me.btnOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen2.ImageOptions.Image = CType(resources.GetObject("btnOpen2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnOpen2.Location = New System.Drawing.Point(929, 22)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(42, 42)
        Me.btnOpen2.TabIndex = 163
        Me.btnOpen2.Tag = "3"
        Me.btnOpen2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen2.ToolTip = "Open Photo"
        '
        'btnClear1
        '
        Me.btnClear1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear1.Appearance.Options.UseBackColor = True
        Me.btnClear1.Appearance.Options.UseFont = True
        Me.btnClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear1.ImageOptions.Image = CType(resources.GetObject("btnClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClear1.Location = New System.Drawing.Point(629, 22)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(42, 42)
        Me.btnClear1.TabIndex = 164
        Me.btnClear1.Tag = "2"
        Me.btnClear1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear1.ToolTip = "Clear Photo"
        '
        'btnOpen1
        '
        Me.btnOpen1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen1.Appearance.Options.UseBackColor = True
        Me.btnOpen1.Appearance.Options.UseFont = True
        Me.btnOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen1.ImageOptions.Image = CType(resources.GetObject("btnOpen1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnOpen1.Location = New System.Drawing.Point(585, 22)
        Me.btnOpen1.Name = "btnOpen1"
        Me.btnOpen1.Size = New System.Drawing.Size(42, 42)
        Me.btnOpen1.TabIndex = 163
        Me.btnOpen1.Tag = "2"
        Me.btnOpen1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen1.ToolTip = "Open Photo"
        '
        'btnClear0
        '
        Me.btnClear0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear0.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear0.Appearance.Options.UseBackColor = True
        Me.btnClear0.Appearance.Options.UseFont = True
        Me.btnClear0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear0.ImageOptions.Image = CType(resources.GetObject("btnClear0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClear0.Location = New System.Drawing.Point(292, 22)
        Me.btnClear0.Name = "btnClear0"
        Me.btnClear0.Size = New System.Drawing.Size(42, 42)
        Me.btnClear0.TabIndex = 164
        Me.btnClear0.Tag = "1"
        Me.btnClear0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear0.ToolTip = "Clear Photo"
        '
        'btnOpen0
        '
        Me.btnOpen0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen0.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen0.Appearance.Options.UseBackColor = True
        Me.btnOpen0.Appearance.Options.UseFont = True
        Me.btnOpen0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen0.ImageOptions.Image = CType(resources.GetObject("btnOpen0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnOpen0.Location = New System.Drawing.Point(248, 22)
        Me.btnOpen0.Name = "btnOpen0"
        Me.btnOpen0.Size = New System.Drawing.Size(42, 42)
        Me.btnOpen0.TabIndex = 163
        Me.btnOpen0.Tag = "1"
        Me.btnOpen0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen0.ToolTip = "Open Photo"
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.picPhoto3)
        Me.GroupControl8.Location = New System.Drawing.Point(699, 60)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(321, 456)
        Me.GroupControl8.TabIndex = 15
        Me.GroupControl8.Text = "Side View"
        '
        'picPhoto3
        '
        Me.picPhoto3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto3.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto3.Name = "picPhoto3"
        Me.picPhoto3.Size = New System.Drawing.Size(317, 429)
        Me.picPhoto3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto3.TabIndex = 1
        Me.picPhoto3.TabStop = False
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.picPhoto2)
        Me.GroupControl7.Location = New System.Drawing.Point(357, 60)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(321, 456)
        Me.GroupControl7.TabIndex = 14
        Me.GroupControl7.Text = "Back View"
        '
        'picPhoto2
        '
        Me.picPhoto2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(317, 429)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 1
        Me.picPhoto2.TabStop = False
        '
        'GroupControl51
        '
        Me.GroupControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl51.Appearance.Options.UseBackColor = True
        Me.GroupControl51.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl51.AppearanceCaption.Options.UseFont = True
        Me.GroupControl51.Controls.Add(Me.picPhoto1)
        Me.GroupControl51.Location = New System.Drawing.Point(22, 60)
        Me.GroupControl51.Name = "GroupControl51"
        Me.GroupControl51.Size = New System.Drawing.Size(321, 456)
        Me.GroupControl51.TabIndex = 13
        Me.GroupControl51.Text = "Front View"
        '
        'picPhoto1
        '
        Me.picPhoto1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(317, 429)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.cmbBodyType)
        Me.tabSummary.Controls.Add(Me.rtfSummary)
        Me.tabSummary.Controls.Add(Me.fraBraFit)
        Me.tabSummary.Controls.Add(Me.fraBustFit)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(1340, 753)
        Me.tabSummary.Text = "Summary"
        '
        'cmbBodyType
        '
        Me.cmbBodyType.EditValue = "Women"
        Me.cmbBodyType.Location = New System.Drawing.Point(957, 495)
        Me.cmbBodyType.Name = "cmbBodyType"
        Me.cmbBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyType.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cmbBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBodyType.Size = New System.Drawing.Size(168, 22)
        Me.cmbBodyType.TabIndex = 389
        Me.cmbBodyType.TabStop = False
        Me.cmbBodyType.Tag = "25"
        Me.cmbBodyType.Visible = False
        '
        'rtfSummary
        '
        Me.rtfSummary.Location = New System.Drawing.Point(0, 0)
        Me.rtfSummary.MenuManager = Me.barTools
        Me.rtfSummary.Name = "rtfSummary"
        Me.rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfSummary.ReadOnly = True
        Me.rtfSummary.Size = New System.Drawing.Size(889, 753)
        Me.rtfSummary.TabIndex = 372
        '
        'fraBraFit
        '
        Me.fraBraFit.Appearance.BackColor = System.Drawing.Color.White
        Me.fraBraFit.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.fraBraFit.Appearance.Options.UseBackColor = True
        Me.fraBraFit.Appearance.Options.UseFont = True
        Me.fraBraFit.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBraFit.AppearanceCaption.Options.UseFont = True
        Me.fraBraFit.Controls.Add(Me.XtraScrollableControl6)
        Me.fraBraFit.Location = New System.Drawing.Point(957, 229)
        Me.fraBraFit.Name = "fraBraFit"
        Me.fraBraFit.Size = New System.Drawing.Size(290, 236)
        Me.fraBraFit.TabIndex = 172
        Me.fraBraFit.Text = "Bra Fit"
        Me.fraBraFit.Visible = False
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.Label6)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBraBustCir)
        Me.XtraScrollableControl6.Controls.Add(Me.chkBustRadius)
        Me.XtraScrollableControl6.Controls.Add(Me.lblBraBustCir)
        Me.XtraScrollableControl6.Controls.Add(Me.chkBraBustCir)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBustRadius)
        Me.XtraScrollableControl6.Controls.Add(Me.lblBraBustPt)
        Me.XtraScrollableControl6.Controls.Add(Me.chkBustCurve)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBraBustPt)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBustCurve)
        Me.XtraScrollableControl6.Controls.Add(Me.chkBraBustPt)
        Me.XtraScrollableControl6.Controls.Add(Me.lblBustRadius)
        Me.XtraScrollableControl6.Controls.Add(Me.lblBustMound)
        Me.XtraScrollableControl6.Controls.Add(Me.lblBustCurve)
        Me.XtraScrollableControl6.Controls.Add(Me.txtBustMound)
        Me.XtraScrollableControl6.Controls.Add(Me.chkBustMound)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(286, 209)
        Me.XtraScrollableControl6.TabIndex = 121
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 14)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "On/Off"
        '
        'txtBraBustCir
        '
        Me.txtBraBustCir.CharacterOnly = False
        Me.txtBraBustCir.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBraBustCir.EnterKey = True
        Me.txtBraBustCir.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBraBustCir.ForeColor = System.Drawing.Color.Black
        Me.txtBraBustCir.Location = New System.Drawing.Point(203, 35)
        Me.txtBraBustCir.Mandatory = False
        Me.txtBraBustCir.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBraBustCir.Name = "txtBraBustCir"
        Me.txtBraBustCir.NumericOnly = True
        Me.txtBraBustCir.ReplaceApostrophe = False
        Me.txtBraBustCir.ReplaceChar = False
        Me.txtBraBustCir.ReplacePeriod = False
        Me.txtBraBustCir.SelectAllText = False
        Me.txtBraBustCir.Size = New System.Drawing.Size(72, 23)
        Me.txtBraBustCir.TabIndex = 15
        Me.txtBraBustCir.Tag = "14"
        Me.txtBraBustCir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBustRadius
        '
        Me.chkBustRadius.Location = New System.Drawing.Point(19, 159)
        Me.chkBustRadius.Name = "chkBustRadius"
        Me.chkBustRadius.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkBustRadius.Properties.Appearance.Options.UseFont = True
        Me.chkBustRadius.Properties.Caption = ""
        Me.chkBustRadius.Size = New System.Drawing.Size(26, 19)
        Me.chkBustRadius.TabIndex = 176
        Me.chkBustRadius.TabStop = False
        '
        'lblBraBustCir
        '
        Me.lblBraBustCir.AutoSize = True
        Me.lblBraBustCir.BackColor = System.Drawing.Color.Transparent
        Me.lblBraBustCir.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBraBustCir.ForeColor = System.Drawing.Color.Black
        Me.lblBraBustCir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraBustCir.Location = New System.Drawing.Point(43, 40)
        Me.lblBraBustCir.Name = "lblBraBustCir"
        Me.lblBraBustCir.Size = New System.Drawing.Size(117, 16)
        Me.lblBraBustCir.TabIndex = 177
        Me.lblBraBustCir.Text = "Bra Bust Circum:"
        '
        'chkBraBustCir
        '
        Me.chkBraBustCir.Location = New System.Drawing.Point(19, 40)
        Me.chkBraBustCir.Name = "chkBraBustCir"
        Me.chkBraBustCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkBraBustCir.Properties.Appearance.Options.UseFont = True
        Me.chkBraBustCir.Properties.Caption = ""
        Me.chkBraBustCir.Size = New System.Drawing.Size(26, 19)
        Me.chkBraBustCir.TabIndex = 178
        Me.chkBraBustCir.TabStop = False
        '
        'txtBustRadius
        '
        Me.txtBustRadius.CharacterOnly = False
        Me.txtBustRadius.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustRadius.EnterKey = True
        Me.txtBustRadius.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustRadius.ForeColor = System.Drawing.Color.Black
        Me.txtBustRadius.Location = New System.Drawing.Point(203, 154)
        Me.txtBustRadius.Mandatory = False
        Me.txtBustRadius.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustRadius.Name = "txtBustRadius"
        Me.txtBustRadius.NumericOnly = True
        Me.txtBustRadius.ReplaceApostrophe = False
        Me.txtBustRadius.ReplaceChar = False
        Me.txtBustRadius.ReplacePeriod = False
        Me.txtBustRadius.SelectAllText = False
        Me.txtBustRadius.Size = New System.Drawing.Size(72, 23)
        Me.txtBustRadius.TabIndex = 19
        Me.txtBustRadius.Tag = "18"
        Me.txtBustRadius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBraBustPt
        '
        Me.lblBraBustPt.AutoSize = True
        Me.lblBraBustPt.BackColor = System.Drawing.Color.Transparent
        Me.lblBraBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBraBustPt.ForeColor = System.Drawing.Color.Black
        Me.lblBraBustPt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraBustPt.Location = New System.Drawing.Point(43, 69)
        Me.lblBraBustPt.Name = "lblBraBustPt"
        Me.lblBraBustPt.Size = New System.Drawing.Size(87, 16)
        Me.lblBraBustPt.TabIndex = 183
        Me.lblBraBustPt.Text = "Bra Bust Pt:"
        '
        'chkBustCurve
        '
        Me.chkBustCurve.Location = New System.Drawing.Point(19, 129)
        Me.chkBustCurve.Name = "chkBustCurve"
        Me.chkBustCurve.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkBustCurve.Properties.Appearance.Options.UseFont = True
        Me.chkBustCurve.Properties.Caption = ""
        Me.chkBustCurve.Size = New System.Drawing.Size(26, 19)
        Me.chkBustCurve.TabIndex = 182
        Me.chkBustCurve.TabStop = False
        '
        'txtBraBustPt
        '
        Me.txtBraBustPt.CharacterOnly = False
        Me.txtBraBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBraBustPt.EnterKey = True
        Me.txtBraBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBraBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBraBustPt.Location = New System.Drawing.Point(203, 64)
        Me.txtBraBustPt.Mandatory = False
        Me.txtBraBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBraBustPt.Name = "txtBraBustPt"
        Me.txtBraBustPt.NumericOnly = True
        Me.txtBraBustPt.ReplaceApostrophe = False
        Me.txtBraBustPt.ReplaceChar = False
        Me.txtBraBustPt.ReplacePeriod = False
        Me.txtBraBustPt.SelectAllText = False
        Me.txtBraBustPt.Size = New System.Drawing.Size(72, 23)
        Me.txtBraBustPt.TabIndex = 16
        Me.txtBraBustPt.Tag = "15"
        Me.txtBraBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBustCurve
        '
        Me.txtBustCurve.CharacterOnly = False
        Me.txtBustCurve.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustCurve.EnterKey = True
        Me.txtBustCurve.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustCurve.ForeColor = System.Drawing.Color.Black
        Me.txtBustCurve.Location = New System.Drawing.Point(203, 124)
        Me.txtBustCurve.Mandatory = False
        Me.txtBustCurve.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustCurve.Name = "txtBustCurve"
        Me.txtBustCurve.NumericOnly = True
        Me.txtBustCurve.ReplaceApostrophe = False
        Me.txtBustCurve.ReplaceChar = False
        Me.txtBustCurve.ReplacePeriod = False
        Me.txtBustCurve.SelectAllText = False
        Me.txtBustCurve.Size = New System.Drawing.Size(72, 23)
        Me.txtBustCurve.TabIndex = 18
        Me.txtBustCurve.Tag = "17"
        Me.txtBustCurve.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBraBustPt
        '
        Me.chkBraBustPt.Location = New System.Drawing.Point(19, 69)
        Me.chkBraBustPt.Name = "chkBraBustPt"
        Me.chkBraBustPt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkBraBustPt.Properties.Appearance.Options.UseFont = True
        Me.chkBraBustPt.Properties.Caption = ""
        Me.chkBraBustPt.Size = New System.Drawing.Size(26, 19)
        Me.chkBraBustPt.TabIndex = 184
        Me.chkBraBustPt.TabStop = False
        '
        'lblBustRadius
        '
        Me.lblBustRadius.AutoSize = True
        Me.lblBustRadius.BackColor = System.Drawing.Color.Transparent
        Me.lblBustRadius.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustRadius.ForeColor = System.Drawing.Color.Black
        Me.lblBustRadius.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustRadius.Location = New System.Drawing.Point(43, 159)
        Me.lblBustRadius.Name = "lblBustRadius"
        Me.lblBustRadius.Size = New System.Drawing.Size(89, 16)
        Me.lblBustRadius.TabIndex = 175
        Me.lblBustRadius.Text = "Bust Radius:"
        '
        'lblBustMound
        '
        Me.lblBustMound.AutoSize = True
        Me.lblBustMound.BackColor = System.Drawing.Color.Transparent
        Me.lblBustMound.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustMound.ForeColor = System.Drawing.Color.Black
        Me.lblBustMound.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustMound.Location = New System.Drawing.Point(43, 99)
        Me.lblBustMound.Name = "lblBustMound"
        Me.lblBustMound.Size = New System.Drawing.Size(90, 16)
        Me.lblBustMound.TabIndex = 179
        Me.lblBustMound.Text = "Bust Mound:"
        '
        'lblBustCurve
        '
        Me.lblBustCurve.AutoSize = True
        Me.lblBustCurve.BackColor = System.Drawing.Color.Transparent
        Me.lblBustCurve.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustCurve.ForeColor = System.Drawing.Color.Black
        Me.lblBustCurve.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustCurve.Location = New System.Drawing.Point(42, 129)
        Me.lblBustCurve.Name = "lblBustCurve"
        Me.lblBustCurve.Size = New System.Drawing.Size(85, 16)
        Me.lblBustCurve.TabIndex = 181
        Me.lblBustCurve.Text = "Bust Curve:"
        '
        'txtBustMound
        '
        Me.txtBustMound.CharacterOnly = False
        Me.txtBustMound.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustMound.EnterKey = True
        Me.txtBustMound.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustMound.ForeColor = System.Drawing.Color.Black
        Me.txtBustMound.Location = New System.Drawing.Point(203, 94)
        Me.txtBustMound.Mandatory = False
        Me.txtBustMound.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustMound.Name = "txtBustMound"
        Me.txtBustMound.NumericOnly = True
        Me.txtBustMound.ReplaceApostrophe = False
        Me.txtBustMound.ReplaceChar = False
        Me.txtBustMound.ReplacePeriod = False
        Me.txtBustMound.SelectAllText = False
        Me.txtBustMound.Size = New System.Drawing.Size(72, 23)
        Me.txtBustMound.TabIndex = 17
        Me.txtBustMound.Tag = "16"
        Me.txtBustMound.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBustMound
        '
        Me.chkBustMound.Location = New System.Drawing.Point(19, 99)
        Me.chkBustMound.Name = "chkBustMound"
        Me.chkBustMound.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chkBustMound.Properties.Appearance.Options.UseFont = True
        Me.chkBustMound.Properties.Caption = ""
        Me.chkBustMound.Size = New System.Drawing.Size(26, 19)
        Me.chkBustMound.TabIndex = 180
        Me.chkBustMound.TabStop = False
        '
        'fraBustFit
        '
        Me.fraBustFit.Appearance.BackColor = System.Drawing.Color.White
        Me.fraBustFit.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.fraBustFit.Appearance.Options.UseBackColor = True
        Me.fraBustFit.Appearance.Options.UseFont = True
        Me.fraBustFit.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBustFit.AppearanceCaption.Options.UseFont = True
        Me.fraBustFit.Controls.Add(Me.XtraScrollableControl1)
        Me.fraBustFit.Location = New System.Drawing.Point(957, 66)
        Me.fraBustFit.Name = "fraBustFit"
        Me.fraBustFit.Size = New System.Drawing.Size(290, 139)
        Me.fraBustFit.TabIndex = 171
        Me.fraBustFit.Text = "Bust"
        Me.fraBustFit.Visible = False
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.cmbBraSize)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBraSize)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBustPt)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBustDepth)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBustDepth)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBustPt)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(286, 112)
        Me.XtraScrollableControl1.TabIndex = 121
        '
        'txtBustPt
        '
        Me.txtBustPt.CharacterOnly = False
        Me.txtBustPt.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustPt.EnterKey = True
        Me.txtBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustPt.ForeColor = System.Drawing.Color.Black
        Me.txtBustPt.Location = New System.Drawing.Point(203, 36)
        Me.txtBustPt.Mandatory = False
        Me.txtBustPt.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustPt.Name = "txtBustPt"
        Me.txtBustPt.NumericOnly = True
        Me.txtBustPt.ReplaceApostrophe = False
        Me.txtBustPt.ReplaceChar = False
        Me.txtBustPt.ReplacePeriod = False
        Me.txtBustPt.SelectAllText = False
        Me.txtBustPt.Size = New System.Drawing.Size(72, 23)
        Me.txtBustPt.TabIndex = 14
        Me.txtBustPt.Tag = "13"
        Me.txtBustPt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBustDepth
        '
        Me.lblBustDepth.AutoSize = True
        Me.lblBustDepth.BackColor = System.Drawing.Color.Transparent
        Me.lblBustDepth.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustDepth.ForeColor = System.Drawing.Color.Black
        Me.lblBustDepth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustDepth.Location = New System.Drawing.Point(16, 10)
        Me.lblBustDepth.Name = "lblBustDepth"
        Me.lblBustDepth.Size = New System.Drawing.Size(86, 16)
        Me.lblBustDepth.TabIndex = 185
        Me.lblBustDepth.Text = "Bust Depth:"
        '
        'txtBustDepth
        '
        Me.txtBustDepth.CharacterOnly = False
        Me.txtBustDepth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBustDepth.EnterKey = True
        Me.txtBustDepth.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtBustDepth.ForeColor = System.Drawing.Color.Black
        Me.txtBustDepth.Location = New System.Drawing.Point(203, 6)
        Me.txtBustDepth.Mandatory = False
        Me.txtBustDepth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBustDepth.Name = "txtBustDepth"
        Me.txtBustDepth.NumericOnly = True
        Me.txtBustDepth.ReplaceApostrophe = False
        Me.txtBustDepth.ReplaceChar = False
        Me.txtBustDepth.ReplacePeriod = False
        Me.txtBustDepth.SelectAllText = False
        Me.txtBustDepth.Size = New System.Drawing.Size(72, 23)
        Me.txtBustDepth.TabIndex = 13
        Me.txtBustDepth.Tag = "12"
        Me.txtBustDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBustPt
        '
        Me.lblBustPt.AutoSize = True
        Me.lblBustPt.BackColor = System.Drawing.Color.Transparent
        Me.lblBustPt.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblBustPt.ForeColor = System.Drawing.Color.Black
        Me.lblBustPt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBustPt.Location = New System.Drawing.Point(16, 40)
        Me.lblBustPt.Name = "lblBustPt"
        Me.lblBustPt.Size = New System.Drawing.Size(80, 16)
        Me.lblBustPt.TabIndex = 187
        Me.lblBustPt.Text = "Bust Point:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl5, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1444, 880)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.tabMeas)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(3, 23)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1438, 854)
        Me.XtraScrollableControl5.TabIndex = 1
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfSummary
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmMeasure
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1444, 929)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmMeasure.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmMeasure"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Measurement Charts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbChartType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChartActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMeas.ResumeLayout(False)
        Me.tabMeasurements.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cmbAge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSeated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabData.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.t.ResumeLayout(False)
        Me.t.PerformLayout()
        CType(Me.chkSaveLabels.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPhotos.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl51.ResumeLayout(False)
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSummary.ResumeLayout(False)
        CType(Me.cmbBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBraFit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBraFit.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.chkBustRadius.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBraBustCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBustCurve.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBraBustPt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBustMound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBustFit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBustFit.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
