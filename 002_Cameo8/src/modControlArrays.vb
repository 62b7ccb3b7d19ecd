' Holds module-wide references to controls on the current form, so shared code can reach an
' editor, print link or photo box without knowing which form owns it. Each Load...ControlArrays
' routine copies one form's controls into these fields. Several fields are shared by more than one
' loader (rtfEdit, ctrlPrintLink, ctrlPrintSys, picPhoto(1), ClickedTextBox(0)), so whichever
' loader ran last decides what they point to. The matching loader must therefore run when its form
' becomes the one in use. An array declared with upper bound N has N+1 slots, and the picture and
' measurement loaders start filling at index 1.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports FocusedTextBox

Module modControlArrays
    ''' <summary>
    ''' Declared with upper bound 3, so it has four slots (0 to 3); LoadSettingsControlArrays fills
    ''' slots 0 to 2.
    ''' </summary>
    Friend BodyTypeBtns(3) As CheckEdit
    ''' <summary>
    ''' Only slot 0 is assigned in this module, each time to the active form's notes box.
    ''' </summary>
    Friend ClickedTextBox(10) As FocusedTextBox.FocusedTextBox
    Friend StyleTypeBtns(3) As CheckEdit
    Friend chkSeatedFigure As CheckEdit
    Friend ctrlPrintLink As PrintableComponentLink
    Friend ctrlPrintSys As PrintingSystem
    Friend picLogo As PictureBox
    ''' <summary>
    ''' LoadMeasurementChartControlArrays fills slots 1 to 3, leaving slot 0 unassigned.
    ''' </summary>
    Friend picMeasPhoto(3) As PictureBox
    ''' <summary>
    ''' Slot 1 means different things depending on the loader: the client photo, or the settings
    ''' logo.
    ''' </summary>
    Friend picPhoto(4) As PictureBox
    Friend rtfEdit As RichEditControl
    Friend rtfSummary As RichEditControl
    ''' <summary>
    ''' Has 21 slots (0 to 20); the measurement loader fills 1 to 18 in a fixed order, so an index
    ''' always names the same measurement field.
    ''' </summary>
    Friend txtMeasure(20) As FocusedTextBox.FocusedTextBox
    Friend cmbBraSize, cmbAge, cmbSizeRange, cmbLearning, cmbContents, cmbVideos As ComboBoxEdit
    Friend tvLearning, tvContents, tvIndex, tvFit, tvSettings, tvArticles, tvVideos, tvClasses As TreeView
    Friend webArticles, webFit, webDictionary, webLearning, webClasses, webContents, webSettings As WebBrowser
    Friend webChartSummary, webMeasures As WebBrowser

    ''' <summary>
    ''' The vendor form shares the editor, print link, print system and notes slot with the client
    ''' and measurement loaders.
    ''' </summary>
    Friend Sub LoadVendorControlArrays()
        ctrlPrintLink = frmVendors.PrintableComponentLink1
        ctrlPrintSys = frmVendors.PrintingSystem1
        rtfEdit = frmVendors.rtfEdit
        ClickedTextBox(0) = frmVendors.txtNotes
    End Sub

    ''' <summary>
    ''' Points the tree views, browsers and combo boxes at the help form, then takes over the shared
    ''' editor and print fields.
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
    ''' Replaces picPhoto(1), which LoadSettingsControlArrays also writes with the logo box.
    ''' </summary>
    Friend Sub LoadClientControlArrays()
        picPhoto(1) = frmClients.picPhoto
        rtfEdit = frmClients.rtfEdit
        ctrlPrintLink = frmClients.PrintableComponentLink1
        ctrlPrintSys = frmClients.PrintingSystem1
        ClickedTextBox(0) = frmClients.txtNotes
    End Sub

    ''' <summary>
    ''' Leaves the print and editor fields untouched, so they still refer to whichever form was
    ''' loaded before.
    ''' </summary>
    Friend Sub LoadSettingsControlArrays()
        picPhoto(1) = frmSettings.picLogo
        picPhoto(2) = frmSettings.picWatermark

        BodyTypeBtns(0) = frmSettings.optBodyType0
        BodyTypeBtns(1) = frmSettings.optBodyType1
        BodyTypeBtns(2) = frmSettings.optBodyType2
    End Sub

    ''' <summary>
    ''' Picture, checkbox and measurement box slots are numbered from 1 so that each index matches
    ''' the form's numbered photo controls.
    ''' </summary>
    Friend Sub LoadMeasurementChartControlArrays()
        picMeasPhoto(1) = frmMeasure.picPhoto1
        picMeasPhoto(2) = frmMeasure.picPhoto2
        picMeasPhoto(3) = frmMeasure.picPhoto3
        chkSeatedFigure = frmMeasure.chkSeated
        txtMeasure(1) = frmMeasure.txtChest
        txtMeasure(2) = frmMeasure.txtCb
        txtMeasure(3) = frmMeasure.txtBWidth
        txtMeasure(4) = frmMeasure.txtBSlope
        txtMeasure(5) = frmMeasure.txtNeck
        txtMeasure(6) = frmMeasure.txtWaist
        txtMeasure(7) = frmMeasure.txtHip
        txtMeasure(8) = frmMeasure.txtCrotchLength
        txtMeasure(9) = frmMeasure.txtShWrist
        txtMeasure(10) = frmMeasure.txtBicep
        txtMeasure(11) = frmMeasure.txtHeight
        txtMeasure(12) = frmMeasure.txtBustDepth
        txtMeasure(13) = frmMeasure.txtBustPt
        txtMeasure(14) = frmMeasure.txtBraBustCir
        txtMeasure(15) = frmMeasure.txtBraBustPt
        txtMeasure(16) = frmMeasure.txtBustMound
        txtMeasure(17) = frmMeasure.txtBustCurve
        txtMeasure(18) = frmMeasure.txtBustRadius

        cmbBraSize = frmMeasure.cmbBraSize
        cmbAge = frmMeasure.cmbAge
        rtfSummary = frmMeasure.rtfSummary

        ' Printing from the measurement form goes through its own link and printing system once
        ' this has run.
        ctrlPrintLink = frmMeasure.PrintableComponentLink1
        ctrlPrintSys = frmMeasure.PrintingSystem1

        ClickedTextBox(0) = frmMeasure.txtNotes

        webMeasures = frmMeasure.webMeasuresHelp
    End Sub
End Module
