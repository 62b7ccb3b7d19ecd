' Keeps one shared set of control references so other modules can work with whichever form is
' active without naming that form. Each Load routine copies controls from one form into these
' Friend fields, and must run before code reads them. The three designer loaders, the save loader
' and the print loader all write the same fields. So the form whose loader ran most recently is
' the one every later reader touches. The help loader fills a separate group of fields that no
' other loader changes.
Imports CADEngine.NET
imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Navigation

Module modControlArrays
    ''' <summary>
    ''' Printing link and printing system taken from the help form; only LoadHelpControlArrays
    ''' assigns them.
    ''' </summary>
    Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem
    Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend cmbLearning As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbContents As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbVideos As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Tree views and browsers from the help form; each stays Nothing until LoadHelpControlArrays
    ''' has run.
    ''' </summary>
    Friend tvLearning As TreeView
    Friend tvContents As TreeView
    Friend tvIndex As TreeView
    Friend tvSettings As TreeView
    Friend tvArticles As TreeView
    Friend tvVideos As TreeView
    Friend tvClasses As TreeView
    Friend tvFit As TreeView
    Friend webArticles As WebBrowser
    Friend webDictionary As WebBrowser
    Friend webLearning As WebBrowser
    Friend webClasses As WebBrowser
    Friend webContents As WebBrowser
    Friend webSettings As WebBrowser
    Friend webFit As WebBrowser
    Friend SD1 As DevExpress.XtraEditors.XtraSaveFileDialog
    Friend tbHome As BarButtonItem
    Friend tbSave As BarButtonItem
    Friend tbPrint As BarButtonItem
    Friend tbHelp As BarButtonItem
    ''' <summary>
    ''' Gallery, navigation and sort fields are written only by the three designer loaders, so they
    ''' follow whichever designer form loaded last.
    ''' </summary>
    Friend galleryStyle As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend galleryOptions1 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend galleryOptions2 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend galleryOptions3 As DevExpress.XtraBars.Ribbon.GalleryControl
    Friend navFrame As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend navPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend navPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend navNext As DevExpress.XtraBars.BarButtonItem
    Friend navBack As DevExpress.XtraBars.BarButtonItem
    Friend chkSort As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' CAD2 and CAD3 are overwritten by five loaders (save, print and the three designers), so any
    ''' caller must reload after switching forms.
    ''' </summary>
    Friend CAD2 As CADControl
    Friend CAD3 As CADControl

    ''' <summary>
    ''' Replaces only the CAD fields; gallery and navigation fields keep whatever a designer loader
    ''' last stored.
    ''' </summary>
    Friend Sub LoadSaveArrays()
        CAD2 = frmSave.CAD2
        CAD3 = frmSave.CAD3
    End Sub
    ''' <summary>
    ''' Mirrors the M and W designer loaders line for line; a control added to one designer form
    ''' must be added to all three loaders to keep the shared fields consistent.
    ''' </summary>
    Friend Sub LoadCDesignerControlArrays()
        galleryStyle = frmCDesigner.galleryStyle
        galleryOptions1 = frmCDesigner.galleryOptions1
        galleryOptions2 = frmCDesigner.galleryOptions2
        galleryOptions3 = frmCDesigner.galleryOptions3
        navFrame = frmCDesigner.navFrame
        navPage1 = frmCDesigner.navPage1
        navPage2 = frmCDesigner.navPage2
        ' The forms name these buttons btnNext and btnBack, while the shared fields are navNext
        ' and navBack.
        navNext = frmCDesigner.btnNext
        navBack = frmCDesigner.btnBack
        chkSort = frmCDesigner.chkSort
        CAD2 = frmCDesigner.CAD2
        CAD3 = frmCDesigner.CAD3
    End Sub

    ''' <summary>
    ''' Same twelve assignments as the C loader, taken from the M designer form.
    ''' </summary>
    Friend Sub LoadMDesignerControlArrays()
        galleryStyle = frmMDesigner.galleryStyle
        galleryOptions1 = frmMDesigner.galleryOptions1
        galleryOptions2 = frmMDesigner.galleryOptions2
        galleryOptions3 = frmMDesigner.galleryOptions3
        navFrame = frmMDesigner.navFrame
        navPage1 = frmMDesigner.navPage1
        navPage2 = frmMDesigner.navPage2
        navNext = frmMDesigner.btnNext
        navBack = frmMDesigner.btnBack
        chkSort = frmMDesigner.chkSort
        CAD2 = frmMDesigner.CAD2
        CAD3 = frmMDesigner.CAD3
    End Sub

    ''' <summary>
    ''' Same twelve assignments again, taken from the W designer form.
    ''' </summary>
    Friend Sub LoadWDesignerControlArrays()
        galleryStyle = frmWDesigner.galleryStyle
        galleryOptions1 = frmWDesigner.galleryOptions1
        galleryOptions2 = frmWDesigner.galleryOptions2
        galleryOptions3 = frmWDesigner.galleryOptions3
        navFrame = frmWDesigner.navFrame
        navPage1 = frmWDesigner.navPage1
        navPage2 = frmWDesigner.navPage2
        navNext = frmWDesigner.btnNext
        navBack = frmWDesigner.btnBack
        chkSort = frmWDesigner.chkSort
        CAD2 = frmWDesigner.CAD2
        CAD3 = frmWDesigner.CAD3
    End Sub

    ''' <summary>
    ''' Touches only help-related fields, so it does not disturb the designer or CAD references.
    ''' </summary>
    Friend Sub LoadHelpControlArrays()
        tvContents = frmHelp.tvContents
        tvIndex = frmHelp.tvIndex
        tvFit = frmHelp.tvFit
        tvArticles = frmHelp.tvArticles
        tvVideos = frmHelp.tvVideos
        tvLearning = frmHelp.tvLearning
        tvClasses = frmHelp.tvClasses
        tvSettings = frmHelp.tvSettings
        webClasses = frmHelp.webClasses
        webArticles = frmHelp.webArticles
        webFit = frmHelp.webFit
        webLearning = frmHelp.webLearning
        webContents = frmHelp.webContents
        webSettings = frmHelp.webSettings
        cmbLearning = frmHelp.cmbLearning
        cmbContents = frmHelp.cmbContents
        cmbVideos = frmHelp.cmbVideos
        rtfEdit = frmHelp.rtfEdit
        ctrlPrintLink = frmHelp.PrintableComponentLink1
        ctrlPrintSys = frmHelp.PrintingSystem1
    End Sub

    ''' <summary>
    ''' Like LoadSaveArrays, points only the two CAD fields at the print form.
    ''' </summary>
    Friend Sub LoadFormPrintArrays()
        CAD2 = frmPrint.CAD2
        CAD3 = frmPrint.CAD3
    End Sub
End Module
