<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatternSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatternSetup))
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkShowSheets1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkShowSheets0 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboShowSeason = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboShowGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.tvStyles = New System.Windows.Forms.TreeView()
        Me.imgStyles = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.chkShowDetails = New DevExpress.XtraEditors.CheckEdit()
        Me.tvPatterns = New System.Windows.Forms.TreeView()
        Me.imgPatterns = New System.Windows.Forms.ImageList(Me.components)
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowSheets1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowSheets0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowSeason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowGarment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.chkShowDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(3, 23)
        Me.GroupControl3.Name = "GroupControl3"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl3, 3)
        Me.GroupControl3.Size = New System.Drawing.Size(330, 662)
        Me.GroupControl3.TabIndex = 325
        Me.GroupControl3.Text = "Select Styles to Show"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl1.Controls.Add(Me.Label1)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowBodyType)
        Me.XtraScrollableControl1.Controls.Add(Me.chkShowSheets1)
        Me.XtraScrollableControl1.Controls.Add(Me.Label11)
        Me.XtraScrollableControl1.Controls.Add(Me.chkShowSheets0)
        Me.XtraScrollableControl1.Controls.Add(Me.Label3)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowSeason)
        Me.XtraScrollableControl1.Controls.Add(Me.Label9)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Controls.Add(Me.cboShowGarment)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(326, 635)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(118, 16)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(194, 22)
        Me.cboShowView.TabIndex = 349
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 348
        Me.Label1.Text = "View:"
        '
        'cboShowBodyType
        '
        Me.cboShowBodyType.EditValue = ""
        Me.cboShowBodyType.Location = New System.Drawing.Point(118, 46)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowBodyType.Properties.Appearance.Options.UseFont = True
        Me.cboShowBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cboShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowBodyType.Size = New System.Drawing.Size(194, 22)
        Me.cboShowBodyType.TabIndex = 347
        '
        'chkShowSheets1
        '
        Me.chkShowSheets1.EditValue = True
        Me.chkShowSheets1.Location = New System.Drawing.Point(13, 200)
        Me.chkShowSheets1.Name = "chkShowSheets1"
        Me.chkShowSheets1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowSheets1.Properties.Appearance.Options.UseFont = True
        Me.chkShowSheets1.Properties.Caption = "Show styles without pattern sheets"
        Me.chkShowSheets1.Size = New System.Drawing.Size(286, 20)
        Me.chkShowSheets1.TabIndex = 329
        Me.chkShowSheets1.Tag = "1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 46)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 16)
        Me.Label11.TabIndex = 346
        Me.Label11.Text = "Body Type:"
        '
        'chkShowSheets0
        '
        Me.chkShowSheets0.EditValue = True
        Me.chkShowSheets0.Location = New System.Drawing.Point(13, 170)
        Me.chkShowSheets0.Name = "chkShowSheets0"
        Me.chkShowSheets0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowSheets0.Properties.Appearance.Options.UseFont = True
        Me.chkShowSheets0.Properties.Caption = "Show styles with pattern sheets"
        Me.chkShowSheets0.Size = New System.Drawing.Size(286, 20)
        Me.chkShowSheets0.TabIndex = 328
        Me.chkShowSheets0.Tag = "0"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(20, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(225, 2)
        Me.Label3.TabIndex = 326
        '
        'cboShowSeason
        '
        Me.cboShowSeason.Location = New System.Drawing.Point(118, 107)
        Me.cboShowSeason.Name = "cboShowSeason"
        Me.cboShowSeason.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowSeason.Properties.Appearance.Options.UseFont = True
        Me.cboShowSeason.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowSeason.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowSeason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowSeason.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowSeason.Size = New System.Drawing.Size(194, 22)
        Me.cboShowSeason.TabIndex = 342
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 105)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 16)
        Me.Label9.TabIndex = 345
        Me.Label9.Text = "Season:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 76)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 16)
        Me.Label8.TabIndex = 344
        Me.Label8.Text = "Garment Type:"
        '
        'cboShowGarment
        '
        Me.cboShowGarment.Location = New System.Drawing.Point(118, 76)
        Me.cboShowGarment.Name = "cboShowGarment"
        Me.cboShowGarment.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowGarment.Properties.Appearance.Options.UseFont = True
        Me.cboShowGarment.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShowGarment.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowGarment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowGarment.Properties.DropDownRows = 15
        Me.cboShowGarment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowGarment.Size = New System.Drawing.Size(194, 22)
        Me.cboShowGarment.TabIndex = 343
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 336.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl5, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CAD1, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 266.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1107, 688)
        Me.TableLayoutPanel1.TabIndex = 333
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Controls.Add(Me.tvStyles)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(339, 23)
        Me.GroupControl1.Name = "GroupControl1"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl1, 3)
        Me.GroupControl1.Size = New System.Drawing.Size(405, 662)
        Me.GroupControl1.TabIndex = 330
        Me.GroupControl1.Text = "Styles"
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(279, -2)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(119, 20)
        Me.chkExpand.TabIndex = 330
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'tvStyles
        '
        Me.tvStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvStyles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvStyles.ImageIndex = 0
        Me.tvStyles.ImageList = Me.imgStyles
        Me.tvStyles.Location = New System.Drawing.Point(2, 25)
        Me.tvStyles.Name = "tvStyles"
        Me.tvStyles.SelectedImageIndex = 0
        Me.tvStyles.Size = New System.Drawing.Size(401, 635)
        Me.tvStyles.TabIndex = 329
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "SKMinus.png")
        Me.imgStyles.Images.SetKeyName(1, "SKCheckMark.png")
        Me.imgStyles.Images.SetKeyName(2, "B0.png")
        Me.imgStyles.Images.SetKeyName(3, "B1.png")
        Me.imgStyles.Images.SetKeyName(4, "B2.png")
        Me.imgStyles.Images.SetKeyName(5, "B3.png")
        Me.imgStyles.Images.SetKeyName(6, "B4.png")
        Me.imgStyles.Images.SetKeyName(7, "B5.png")
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.chkShowDetails)
        Me.GroupControl5.Controls.Add(Me.tvPatterns)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(750, 425)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(354, 260)
        Me.GroupControl5.TabIndex = 327
        Me.GroupControl5.Text = "Pattern Details"
        '
        'chkShowDetails
        '
        Me.chkShowDetails.EditValue = True
        Me.chkShowDetails.Enabled = False
        Me.chkShowDetails.Location = New System.Drawing.Point(212, -3)
        Me.chkShowDetails.Name = "chkShowDetails"
        Me.chkShowDetails.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowDetails.Properties.Appearance.Options.UseFont = True
        Me.chkShowDetails.Properties.Caption = "Show Details"
        Me.chkShowDetails.Size = New System.Drawing.Size(122, 20)
        Me.chkShowDetails.TabIndex = 292
        Me.chkShowDetails.TabStop = False
        Me.chkShowDetails.Tag = "6"
        '
        'tvPatterns
        '
        Me.tvPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPatterns.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPatterns.ImageIndex = 0
        Me.tvPatterns.ImageList = Me.imgPatterns
        Me.tvPatterns.Location = New System.Drawing.Point(2, 25)
        Me.tvPatterns.Name = "tvPatterns"
        Me.tvPatterns.SelectedImageIndex = 0
        Me.tvPatterns.Size = New System.Drawing.Size(350, 233)
        Me.tvPatterns.TabIndex = 328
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
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(751, 24)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(352, 374)
        Me.CAD1.TabIndex = 331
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNext, Me.btnBack, Me.btnCopy, Me.btnDelete, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 21
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCopy, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNext, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Pattern Sheet Setup"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBack.Id = 6
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 12
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Copy"
        Me.btnCopy.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnCopy.Id = 10
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Tag = ""
        '
        'btnNext
        '
        Me.btnNext.Caption = "Next"
        Me.btnNext.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNext.Id = 0
        Me.btnNext.ImageOptions.Image = CType(resources.GetObject("btnNext.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Tag = ""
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
        Me.btnHelp.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1107, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 737)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1107, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 688)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1107, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 688)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'frmPatternSetup
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 737)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPatternSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pattern Sheet Setup"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowSheets1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowSheets0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowSeason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowGarment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.chkShowDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tvPatterns As TreeView
    Friend WithEvents chkShowDetails As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowSheets1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowSheets0 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents Label3 As Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tvStyles As TreeView
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents cboShowView As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents imgStyles As ImageList
    Friend WithEvents imgPatterns As ImageList
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
End Class
