<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuGarment = New DevExpress.XtraBars.BarSubItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.chkSort = New DevExpress.XtraBars.BarCheckItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.navFrame = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.navPage1 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.galleryStyle = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.navPage2 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.galleryOptions1 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.galleryOptions2 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.galleryOptions3 = New DevExpress.XtraBars.Ribbon.GalleryControl()
        Me.pnlDrawings = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFrame.SuspendLayout()
        Me.navPage1.SuspendLayout()
        Me.navPage2.SuspendLayout()
        Me.pnlDrawings.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnHome, Me.mnuGarment, Me.btnBack, Me.btnNext, Me.chkSort, Me.btnSave, Me.btnPrint, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 9
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnHome), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuGarment), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBack), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNext), New DevExpress.XtraBars.LinkPersistInfo(Me.chkSort), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen)})
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.Id = 0
        Me.btnHome.Name = "btnHome"
        '
        'mnuGarment
        '
        Me.mnuGarment.Caption = "Garment"
        Me.mnuGarment.Id = 1
        Me.mnuGarment.Name = "mnuGarment"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.Id = 2
        Me.btnBack.Name = "btnBack"
        '
        'btnNext
        '
        Me.btnNext.Caption = "Next"
        Me.btnNext.Id = 3
        Me.btnNext.Name = "btnNext"
        '
        'chkSort
        '
        Me.chkSort.Caption = "Sort A-Z"
        Me.chkSort.Id = 4
        Me.chkSort.Name = "chkSort"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Id = 5
        Me.btnSave.Name = "btnSave"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 6
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 7
        Me.btnHelp.Name = "btnHelp"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Style Designer"
        Me.lblScreen.Id = 8
        Me.lblScreen.Name = "lblScreen"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.barTools
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Manager = Me.barTools
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Manager = Me.barTools
        '
        'navFrame
        '
        Me.navFrame.Controls.Add(Me.navPage1)
        Me.navFrame.Controls.Add(Me.navPage2)
        Me.navFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navFrame.Name = "navFrame"
        Me.navFrame.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPage() {Me.navPage1, Me.navPage2})
        Me.navFrame.SelectedPage = Me.navPage1
        '
        'navPage1
        '
        Me.navPage1.Caption = "Style"
        Me.navPage1.Controls.Add(Me.galleryStyle)
        Me.navPage1.Name = "navPage1"
        '
        'galleryStyle
        '
        Me.galleryStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryStyle.Name = "galleryStyle"
        '
        'navPage2
        '
        Me.navPage2.Caption = "Options"
        Me.navPage2.Controls.Add(Me.galleryOptions3)
        Me.navPage2.Controls.Add(Me.galleryOptions2)
        Me.navPage2.Controls.Add(Me.galleryOptions1)
        Me.navPage2.Name = "navPage2"
        '
        'galleryOptions1
        '
        Me.galleryOptions1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.galleryOptions1.Name = "galleryOptions1"
        '
        'galleryOptions2
        '
        Me.galleryOptions2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.galleryOptions2.Name = "galleryOptions2"
        Me.galleryOptions2.Size = New System.Drawing.Size(600, 200)
        Me.galleryOptions2.Visible = False
        '
        'galleryOptions3
        '
        Me.galleryOptions3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.galleryOptions3.Name = "galleryOptions3"
        Me.galleryOptions3.Size = New System.Drawing.Size(600, 200)
        Me.galleryOptions3.Visible = False
        '
        'pnlDrawings
        '
        Me.pnlDrawings.Controls.Add(Me.CAD3)
        Me.pnlDrawings.Controls.Add(Me.CAD2)
        Me.pnlDrawings.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlDrawings.Name = "pnlDrawings"
        Me.pnlDrawings.Size = New System.Drawing.Size(420, 700)
        '
        'CAD2
        '
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(420, 350)
        '
        'CAD3
        '
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Name = "CAD3"
        '
        'frmDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 760)
        Me.Controls.Add(Me.navFrame)
        Me.Controls.Add(Me.pnlDrawings)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDesigner"
        Me.Text = "Style Designer"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFrame.ResumeLayout(False)
        Me.navPage1.ResumeLayout(False)
        Me.navPage2.ResumeLayout(False)
        Me.pnlDrawings.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuGarment As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents navFrame As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents navPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents galleryStyle As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents navPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents galleryOptions1 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents galleryOptions2 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents galleryOptions3 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend WithEvents pnlDrawings As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD2 As CADEngine.NET.CADControl
    Friend WithEvents CAD3 As CADEngine.NET.CADControl
End Class
