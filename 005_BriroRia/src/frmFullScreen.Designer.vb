<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullScreen
    Inherits DevExpress.XtraEditors.XtraForm

    'System.Windows.Forms.Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFullScreen))
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.barSide = New DevExpress.XtraBars.Bar()
        Me.tbZA = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZW = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZI = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZO = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZP = New DevExpress.XtraBars.BarButtonItem()
        Me.chkPan = New DevExpress.XtraBars.BarCheckItem()
        Me.tbCP = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCH = New DevExpress.XtraBars.BarButtonItem()
        Me.tbColor = New DevExpress.XtraBars.BarButtonItem()
        Me.tbMS = New DevExpress.XtraBars.BarButtonItem()
        Me.tbMA = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMirror = New DevExpress.XtraBars.BarButtonItem()
        Me.tbNumbers = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEsc = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSE = New DevExpress.XtraBars.BarCheckItem()
        Me.tbSpace = New DevExpress.XtraBars.BarButtonItem()
        Me.tbErase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEnter = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDone = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFO = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGP = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGX = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barTop = New DevExpress.XtraBars.Bar()
        Me.picIcon = New DevExpress.XtraBars.BarStaticItem()
        Me.tbLI = New DevExpress.XtraBars.BarButtonItem()
        Me.tbAR = New DevExpress.XtraBars.BarButtonItem()
        Me.tbIN = New DevExpress.XtraBars.BarButtonItem()
        Me.tbAL = New DevExpress.XtraBars.BarButtonItem()
        Me.tbMP = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFH = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFV = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.pnlFullScreen = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.CADPocket = New CADEngine.NET.CADControl()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFullScreen.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADSleeve.Location = New System.Drawing.Point(1301, 449)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(100, 83)
        Me.CADSleeve.TabIndex = 352
        Me.CADSleeve.Visible = False
        '
        'barSide
        '
        Me.barSide.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barSide.BarAppearance.Normal.Options.UseFont = True
        Me.barSide.BarName = "barSide"
        Me.barSide.DockCol = 0
        Me.barSide.DockRow = 0
        Me.barSide.DockStyle = DevExpress.XtraBars.BarDockStyle.Left
        Me.barSide.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZA, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZW, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZI, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZO, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZP, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.chkPan, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCP, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCH, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbColor, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbMS, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbMA, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnMirror, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barSide.OptionsBar.AllowQuickCustomization = False
        Me.barSide.OptionsBar.DisableClose = True
        Me.barSide.OptionsBar.DisableCustomization = True
        Me.barSide.OptionsBar.DrawDragBorder = False
        Me.barSide.OptionsBar.RotateWhenVertical = False
        Me.barSide.OptionsBar.UseWholeRow = True
        Me.barSide.Text = "SideBar"
        '
        'tbZA
        '
        Me.tbZA.Caption = "ZA"
        Me.tbZA.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZA.Hint = "Zoom All"
        Me.tbZA.Id = 0
        Me.tbZA.ImageOptions.Image = CType(resources.GetObject("tbZA.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZA.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbZA.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZA.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbZA.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbZA.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZA.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZA.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbZA.Name = "tbZA"
        Me.tbZA.Tag = "ZA"
        '
        'tbZW
        '
        Me.tbZW.Caption = "ZW"
        Me.tbZW.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZW.Hint = "Zoom Window"
        Me.tbZW.Id = 1
        Me.tbZW.ImageOptions.Image = CType(resources.GetObject("tbZW.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZW.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbZW.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZW.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbZW.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbZW.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZW.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZW.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbZW.Name = "tbZW"
        Me.tbZW.Tag = "ZW"
        '
        'tbZI
        '
        Me.tbZI.Caption = "ZI"
        Me.tbZI.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZI.Hint = "Zoom In"
        Me.tbZI.Id = 2
        Me.tbZI.ImageOptions.Image = CType(resources.GetObject("tbZI.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZI.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbZI.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZI.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbZI.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbZI.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZI.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZI.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbZI.Name = "tbZI"
        Me.tbZI.Tag = "ZI"
        '
        'tbZO
        '
        Me.tbZO.Caption = "ZO"
        Me.tbZO.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZO.Hint = "Zoom Out"
        Me.tbZO.Id = 3
        Me.tbZO.ImageOptions.Image = CType(resources.GetObject("tbZO.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZO.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbZO.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZO.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbZO.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbZO.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZO.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZO.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbZO.Name = "tbZO"
        Me.tbZO.Tag = "ZO"
        '
        'tbZP
        '
        Me.tbZP.Caption = "ZP"
        Me.tbZP.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZP.Hint = "Zoom Previous"
        Me.tbZP.Id = 4
        Me.tbZP.ImageOptions.Image = CType(resources.GetObject("tbZP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZP.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbZP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZP.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbZP.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbZP.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZP.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbZP.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbZP.Name = "tbZP"
        Me.tbZP.Tag = "ZP"
        '
        'chkPan
        '
        Me.chkPan.Caption = "Pan"
        Me.chkPan.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkPan.Id = 36
        Me.chkPan.ImageOptions.Image = CType(resources.GetObject("chkPan.ImageOptions.Image"), System.Drawing.Image)
        Me.chkPan.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkPan.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemAppearance.Normal.Options.UseFont = True
        Me.chkPan.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkPan.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.chkPan.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkPan.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkPan.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.chkPan.Name = "chkPan"
        '
        'tbCP
        '
        Me.tbCP.Caption = "CP"
        Me.tbCP.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCP.Hint = "Construction Points"
        Me.tbCP.Id = 10
        Me.tbCP.ImageOptions.Image = CType(resources.GetObject("tbCP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCP.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbCP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCP.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbCP.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbCP.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCP.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCP.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbCP.Name = "tbCP"
        Me.tbCP.Tag = "CP"
        '
        'tbCH
        '
        Me.tbCH.Caption = "CH"
        Me.tbCH.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCH.Hint = "Change Object Settings"
        Me.tbCH.Id = 17
        Me.tbCH.ImageOptions.Image = CType(resources.GetObject("tbCH.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCH.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbCH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCH.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbCH.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbCH.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCH.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbCH.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbCH.Name = "tbCH"
        Me.tbCH.Tag = "CH"
        '
        'tbColor
        '
        Me.tbColor.Caption = "CS"
        Me.tbColor.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbColor.Hint = "Select by Color"
        Me.tbColor.Id = 26
        Me.tbColor.ImageOptions.Image = CType(resources.GetObject("tbColor.ImageOptions.Image"), System.Drawing.Image)
        Me.tbColor.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbColor.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemAppearance.Normal.Options.UseFont = True
        Me.tbColor.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbColor.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbColor.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbColor.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbColor.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbColor.Name = "tbColor"
        Me.tbColor.Tag = "Color"
        '
        'tbMS
        '
        Me.tbMS.Caption = "MS"
        Me.tbMS.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbMS.Hint = "Measure"
        Me.tbMS.Id = 20
        Me.tbMS.ImageOptions.Image = CType(resources.GetObject("tbMS.ImageOptions.Image"), System.Drawing.Image)
        Me.tbMS.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbMS.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemAppearance.Normal.Options.UseFont = True
        Me.tbMS.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbMS.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbMS.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbMS.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMS.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbMS.Name = "tbMS"
        Me.tbMS.Tag = "MS"
        '
        'tbMA
        '
        Me.tbMA.Caption = "MA"
        Me.tbMA.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbMA.Hint = "Measure Angle"
        Me.tbMA.Id = 21
        Me.tbMA.ImageOptions.Image = CType(resources.GetObject("tbMA.ImageOptions.Image"), System.Drawing.Image)
        Me.tbMA.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbMA.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemAppearance.Normal.Options.UseFont = True
        Me.tbMA.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbMA.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbMA.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbMA.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMA.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbMA.Name = "tbMA"
        Me.tbMA.Tag = "MA"
        '
        'btnMirror
        '
        Me.btnMirror.Caption = "MI"
        Me.btnMirror.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnMirror.Id = 37
        Me.btnMirror.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemAppearance.Hovered.Options.UseFont = True
        Me.btnMirror.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMirror.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemAppearance.Pressed.Options.UseFont = True
        Me.btnMirror.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.btnMirror.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnMirror.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnMirror.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.btnMirror.Name = "btnMirror"
        Me.btnMirror.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'tbNumbers
        '
        Me.tbNumbers.Caption = "Num"
        Me.tbNumbers.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbNumbers.Hint = "Number Keys"
        Me.tbNumbers.Id = 31
        Me.tbNumbers.ImageOptions.Image = CType(resources.GetObject("tbNumbers.ImageOptions.Image"), System.Drawing.Image)
        Me.tbNumbers.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbNumbers.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemAppearance.Normal.Options.UseFont = True
        Me.tbNumbers.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbNumbers.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbNumbers.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbNumbers.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbNumbers.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbNumbers.Name = "tbNumbers"
        Me.tbNumbers.Tag = "Nums"
        '
        'tbEsc
        '
        Me.tbEsc.Caption = "ESC"
        Me.tbEsc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbEsc.Hint = "Escape"
        Me.tbEsc.Id = 24
        Me.tbEsc.ImageOptions.Image = CType(resources.GetObject("tbEsc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEsc.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbEsc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEsc.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbEsc.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbEsc.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEsc.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEsc.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbEsc.Name = "tbEsc"
        Me.tbEsc.Tag = "ESC"
        '
        'chkSE
        '
        Me.chkSE.Caption = "SE"
        Me.chkSE.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.chkSE.Id = 35
        Me.chkSE.ImageOptions.Image = CType(resources.GetObject("chkSE.ImageOptions.Image"), System.Drawing.Image)
        Me.chkSE.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemAppearance.Hovered.Options.UseFont = True
        Me.chkSE.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemAppearance.Normal.Options.UseFont = True
        Me.chkSE.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemAppearance.Pressed.Options.UseFont = True
        Me.chkSE.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.chkSE.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.chkSE.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSE.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.chkSE.Name = "chkSE"
        '
        'tbSpace
        '
        Me.tbSpace.Caption = "SPC"
        Me.tbSpace.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSpace.Hint = "Space Bar"
        Me.tbSpace.Id = 28
        Me.tbSpace.ImageOptions.Image = CType(resources.GetObject("tbSpace.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSpace.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbSpace.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSpace.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbSpace.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbSpace.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSpace.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbSpace.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbSpace.Name = "tbSpace"
        Me.tbSpace.Tag = "Space"
        '
        'tbErase
        '
        Me.tbErase.Caption = "DEL"
        Me.tbErase.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbErase.Hint = "Erase Objects"
        Me.tbErase.Id = 29
        Me.tbErase.ImageOptions.Image = CType(resources.GetObject("tbErase.ImageOptions.Image"), System.Drawing.Image)
        Me.tbErase.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbErase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemAppearance.Normal.Options.UseFont = True
        Me.tbErase.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbErase.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbErase.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbErase.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbErase.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbErase.Name = "tbErase"
        Me.tbErase.Tag = "Erase"
        '
        'tbEnter
        '
        Me.tbEnter.Caption = "Enter"
        Me.tbEnter.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbEnter.Hint = "Enter Key"
        Me.tbEnter.Id = 30
        Me.tbEnter.ImageOptions.Image = CType(resources.GetObject("tbEnter.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEnter.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbEnter.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEnter.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbEnter.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbEnter.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEnter.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbEnter.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbEnter.Name = "tbEnter"
        Me.tbEnter.Tag = "Enter"
        '
        'tbDone
        '
        Me.tbDone.Caption = "Done"
        Me.tbDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDone.Hint = "Done"
        Me.tbDone.Id = 23
        Me.tbDone.ImageOptions.Image = CType(resources.GetObject("tbDone.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDone.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDone.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbDone.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDone.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbDone.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbDone.Name = "tbDone"
        Me.tbDone.Tag = "Done"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Hint = "Program Help"
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbHelp.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "Help"
        '
        'tbFO
        '
        Me.tbFO.Caption = "FO"
        Me.tbFO.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFO.Hint = "Open File"
        Me.tbFO.Id = 22
        Me.tbFO.ImageOptions.Image = CType(resources.GetObject("tbFO.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFO.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbFO.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFO.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbFO.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbFO.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFO.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFO.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbFO.Name = "tbFO"
        Me.tbFO.Tag = "FO"
        '
        'tbGP
        '
        Me.tbGP.Caption = "GP"
        Me.tbGP.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGP.Hint = "Group Objects"
        Me.tbGP.Id = 18
        Me.tbGP.ImageOptions.Image = CType(resources.GetObject("tbGP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGP.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbGP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGP.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbGP.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbGP.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGP.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGP.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbGP.Name = "tbGP"
        Me.tbGP.Tag = "GP"
        '
        'tbGX
        '
        Me.tbGX.Caption = "GX"
        Me.tbGX.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGX.Hint = "Ungroup Objects"
        Me.tbGX.Id = 19
        Me.tbGX.ImageOptions.Image = CType(resources.GetObject("tbGX.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGX.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbGX.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGX.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbGX.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbGX.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGX.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbGX.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbGX.Name = "tbGX"
        Me.tbGX.Tag = "GX"
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(74, 705)
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barTop, Me.barSide})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZA, Me.tbZW, Me.tbZI, Me.tbZO, Me.tbZP, Me.tbLI, Me.tbAR, Me.tbIN, Me.tbAL, Me.tbCP, Me.tbMP, Me.tbFH, Me.tbHelp, Me.tbFV, Me.tbCH, Me.tbGP, Me.tbGX, Me.tbMS, Me.tbMA, Me.tbFO, Me.tbDone, Me.tbEsc, Me.tbColor, Me.tbSpace, Me.tbErase, Me.tbEnter, Me.tbNumbers, Me.picIcon, Me.chkSE, Me.chkPan, Me.btnMirror})
        Me.barTools.MaxItemId = 38
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'barTop
        '
        Me.barTop.BarAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barTop.BarAppearance.Normal.Options.UseFont = True
        Me.barTop.BarName = "barTools"
        Me.barTop.DockCol = 0
        Me.barTop.DockRow = 0
        Me.barTop.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barTop.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.picIcon, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.tbLI, "", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, "", ""), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbAR, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbIN, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbAL, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbMP, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFH, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFV, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGP, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGX, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFO, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barTop.OptionsBar.AllowQuickCustomization = False
        Me.barTop.OptionsBar.DisableClose = True
        Me.barTop.OptionsBar.DisableCustomization = True
        Me.barTop.OptionsBar.DrawDragBorder = False
        Me.barTop.OptionsBar.UseWholeRow = True
        Me.barTop.Text = "Tools"
        '
        'picIcon
        '
        Me.picIcon.Caption = "Full Screen"
        Me.picIcon.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.picIcon.Id = 34
        Me.picIcon.ImageOptions.Image = CType(resources.GetObject("picIcon.ImageOptions.Image"), System.Drawing.Image)
        Me.picIcon.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemAppearance.Hovered.Options.UseFont = True
        Me.picIcon.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemAppearance.Normal.Options.UseFont = True
        Me.picIcon.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemAppearance.Pressed.Options.UseFont = True
        Me.picIcon.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.picIcon.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.picIcon.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.picIcon.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.picIcon.Name = "picIcon"
        Me.picIcon.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbLI
        '
        Me.tbLI.Caption = "LI"
        Me.tbLI.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbLI.Hint = "Line"
        Me.tbLI.Id = 6
        Me.tbLI.ImageOptions.Image = CType(resources.GetObject("tbLI.ImageOptions.Image"), System.Drawing.Image)
        Me.tbLI.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbLI.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemAppearance.Normal.Options.UseFont = True
        Me.tbLI.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbLI.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbLI.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbLI.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbLI.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbLI.Name = "tbLI"
        Me.tbLI.Tag = "LI"
        '
        'tbAR
        '
        Me.tbAR.Caption = "AR"
        Me.tbAR.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbAR.Hint = "Arc"
        Me.tbAR.Id = 7
        Me.tbAR.ImageOptions.Image = CType(resources.GetObject("tbAR.ImageOptions.Image"), System.Drawing.Image)
        Me.tbAR.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbAR.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemAppearance.Normal.Options.UseFont = True
        Me.tbAR.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbAR.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbAR.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbAR.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAR.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbAR.Name = "tbAR"
        Me.tbAR.Tag = "AR"
        '
        'tbIN
        '
        Me.tbIN.Caption = "IN"
        Me.tbIN.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbIN.Hint = "Intersect"
        Me.tbIN.Id = 8
        Me.tbIN.ImageOptions.Image = CType(resources.GetObject("tbIN.ImageOptions.Image"), System.Drawing.Image)
        Me.tbIN.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbIN.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemAppearance.Normal.Options.UseFont = True
        Me.tbIN.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbIN.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbIN.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbIN.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbIN.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbIN.Name = "tbIN"
        Me.tbIN.Tag = "IN"
        '
        'tbAL
        '
        Me.tbAL.Caption = "AL"
        Me.tbAL.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbAL.Hint = "Align Objects"
        Me.tbAL.Id = 9
        Me.tbAL.ImageOptions.Image = CType(resources.GetObject("tbAL.ImageOptions.Image"), System.Drawing.Image)
        Me.tbAL.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbAL.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemAppearance.Normal.Options.UseFont = True
        Me.tbAL.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbAL.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbAL.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbAL.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbAL.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbAL.Name = "tbAL"
        Me.tbAL.Tag = "AL"
        '
        'tbMP
        '
        Me.tbMP.Caption = "MP"
        Me.tbMP.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbMP.Hint = "Move Point"
        Me.tbMP.Id = 11
        Me.tbMP.ImageOptions.Image = CType(resources.GetObject("tbMP.ImageOptions.Image"), System.Drawing.Image)
        Me.tbMP.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbMP.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemAppearance.Normal.Options.UseFont = True
        Me.tbMP.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbMP.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbMP.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbMP.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbMP.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbMP.Name = "tbMP"
        Me.tbMP.Tag = "MP"
        '
        'tbFH
        '
        Me.tbFH.Caption = "FH"
        Me.tbFH.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFH.Hint = "Flip Horizontal"
        Me.tbFH.Id = 12
        Me.tbFH.ImageOptions.Image = CType(resources.GetObject("tbFH.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFH.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbFH.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFH.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbFH.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbFH.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFH.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFH.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbFH.Name = "tbFH"
        Me.tbFH.Tag = "FH"
        '
        'tbFV
        '
        Me.tbFV.Caption = "FV"
        Me.tbFV.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbFV.Hint = "Flip Vertical"
        Me.tbFV.Id = 16
        Me.tbFV.ImageOptions.Image = CType(resources.GetObject("tbFV.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFV.ItemAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemAppearance.Hovered.Options.UseFont = True
        Me.tbFV.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFV.ItemAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemAppearance.Pressed.Options.UseFont = True
        Me.tbFV.ItemInMenuAppearance.Hovered.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemInMenuAppearance.Hovered.Options.UseFont = True
        Me.tbFV.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFV.ItemInMenuAppearance.Pressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tbFV.ItemInMenuAppearance.Pressed.Options.UseFont = True
        Me.tbFV.Name = "tbFV"
        Me.tbFV.Tag = "FV"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1257, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 754)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1257, 0)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1257, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 705)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'lblCmd
        '
        Me.lblCmd.AutoSize = True
        Me.lblCmd.BackColor = System.Drawing.Color.Transparent
        Me.lblCmd.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCmd.Location = New System.Drawing.Point(8, 9)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(205, 17)
        Me.lblCmd.TabIndex = 3
        Me.lblCmd.Text = "Length of Selected Objects:"
        '
        'pnlFullScreen
        '
        Me.pnlFullScreen.ColumnCount = 2
        Me.pnlFullScreen.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.pnlFullScreen.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlFullScreen.Controls.Add(Me.LabelControl14, 0, 1)
        Me.pnlFullScreen.Controls.Add(Me.XtraScrollableControl1, 1, 2)
        Me.pnlFullScreen.Controls.Add(Me.lblSepHorz, 0, 0)
        Me.pnlFullScreen.Controls.Add(Me.PanelControl1, 1, 1)
        Me.pnlFullScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFullScreen.Location = New System.Drawing.Point(74, 49)
        Me.pnlFullScreen.Name = "pnlFullScreen"
        Me.pnlFullScreen.RowCount = 3
        Me.pnlFullScreen.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.pnlFullScreen.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.pnlFullScreen.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 555.0!))
        Me.pnlFullScreen.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.pnlFullScreen.Size = New System.Drawing.Size(1183, 705)
        Me.pnlFullScreen.TabIndex = 359
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl14.Location = New System.Drawing.Point(3, 14)
        Me.LabelControl14.Name = "LabelControl14"
        Me.pnlFullScreen.SetRowSpan(Me.LabelControl14, 2)
        Me.LabelControl14.Size = New System.Drawing.Size(2, 688)
        Me.LabelControl14.TabIndex = 349
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.CADAll)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(19, 60)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1161, 642)
        Me.XtraScrollableControl1.TabIndex = 18
        '
        'CADAll
        '
        Me.CADAll.BackColor = System.Drawing.Color.White
        Me.CADAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Location = New System.Drawing.Point(0, 0)
        Me.CADAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADAll.Name = "CADAll"
        Me.CADAll.Size = New System.Drawing.Size(1161, 642)
        Me.CADAll.TabIndex = 10
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.pnlFullScreen.SetColumnSpan(Me.lblSepHorz, 2)
        Me.lblSepHorz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSepHorz.Location = New System.Drawing.Point(3, 3)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(1177, 2)
        Me.lblSepHorz.TabIndex = 348
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.lblSave)
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(19, 14)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1161, 40)
        Me.PanelControl1.TabIndex = 15
        '
        'lblSave
        '
        Me.lblSave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSave.BackColor = System.Drawing.Color.Transparent
        Me.lblSave.Location = New System.Drawing.Point(1063, 12)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(83, 18)
        Me.lblSave.TabIndex = 4
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.lblCmd)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(1157, 36)
        Me.XtraScrollableControl3.TabIndex = 5
        '
        'CADFacing
        '
        Me.CADFacing.BackColor = System.Drawing.Color.White
        Me.CADFacing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADFacing.Location = New System.Drawing.Point(1190, 449)
        Me.CADFacing.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADFacing.Name = "CADFacing"
        Me.CADFacing.Size = New System.Drawing.Size(105, 83)
        Me.CADFacing.TabIndex = 11
        Me.CADFacing.Visible = False
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADCollar.Location = New System.Drawing.Point(1301, 538)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(100, 86)
        Me.CADCollar.TabIndex = 351
        Me.CADCollar.Visible = False
        '
        'CADLower
        '
        Me.CADLower.BackColor = System.Drawing.Color.White
        Me.CADLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADLower.Location = New System.Drawing.Point(1079, 449)
        Me.CADLower.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADLower.Name = "CADLower"
        Me.CADLower.Size = New System.Drawing.Size(105, 83)
        Me.CADLower.TabIndex = 350
        Me.CADLower.Visible = False
        '
        'CADTorso
        '
        Me.CADTorso.BackColor = System.Drawing.Color.White
        Me.CADTorso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADTorso.Location = New System.Drawing.Point(1079, 538)
        Me.CADTorso.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADTorso.Name = "CADTorso"
        Me.CADTorso.Size = New System.Drawing.Size(103, 86)
        Me.CADTorso.TabIndex = 353
        Me.CADTorso.Visible = False
        '
        'CADPocket
        '
        Me.CADPocket.BackColor = System.Drawing.Color.White
        Me.CADPocket.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CADPocket.Location = New System.Drawing.Point(1188, 538)
        Me.CADPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADPocket.Name = "CADPocket"
        Me.CADPocket.Size = New System.Drawing.Size(107, 86)
        Me.CADPocket.TabIndex = 349
        Me.CADPocket.Visible = False
        '
        'frmFullScreen
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1257, 754)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlFullScreen)
        Me.Controls.Add(Me.CADSleeve)
        Me.Controls.Add(Me.CADFacing)
        Me.Controls.Add(Me.CADCollar)
        Me.Controls.Add(Me.CADLower)
        Me.Controls.Add(Me.CADTorso)
        Me.Controls.Add(Me.CADPocket)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.Icon = CType(resources.GetObject("frmFullScreen.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmFullScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Full Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFullScreen.ResumeLayout(False)
        Me.pnlFullScreen.PerformLayout()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents barSide As DevExpress.XtraBars.Bar
    Friend WithEvents tbZA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZW As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbNumbers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEsc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSE As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkPan As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbSpace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbErase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbMS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbMA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents barTop As DevExpress.XtraBars.Bar
    Friend WithEvents picIcon As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbLI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbAR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbIN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbMP As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents pnlFullScreen As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents CADPocket As CADEngine.NET.CADControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents btnMirror As DevExpress.XtraBars.BarButtonItem
End Class
