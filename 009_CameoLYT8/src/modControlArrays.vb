' Keeps module-level references to controls of the help, layout setup, layout edit and size
' quantity forms, so shared code can reach them without naming the form. Each Load…ControlArrays
' routine copies one form's controls into these fields, and a field stays Nothing until some code
' sets it. rtfEdit and ctrlPrintSys are filled by both the help and the layout edit routines, so
' they refer to whichever of those two ran last.
Imports CADEngine.NET

''' <summary>
''' Shared references to the controls of the screen loaded last, so the common modules (help,
''' settings, size quantities, printing) work on it without naming its form.
''' </summary>
Module modControlArrays

    ''' <summary>
    ''' Set only by LoadHelpControlArrays. LoadLayoutEditControlArrays replaces ctrlPrintSys but
    ''' leaves this link alone, so after it runs the link and the printing system can belong to
    ''' different forms.
    ''' </summary>
    Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem
    ''' <summary>
    ''' Shared by the help and layout edit screens; each of their load routines overwrites it.
    ''' </summary>
    Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend cmbLearning As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbContents As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbVideos As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend tvLearning As TreeView
    Friend tvContents As TreeView
    Friend tvIndex As TreeView
    Friend tvSettings As TreeView
    Friend tvArticles As TreeView
    Friend tvVideos As TreeView
    Friend tvClasses As TreeView
    Friend tvFit As TreeView
    Friend webArticles As WebBrowser
    Friend webLearning As WebBrowser
    Friend webClasses As WebBrowser
    Friend webContents As WebBrowser
    Friend webSettings As WebBrowser
    Friend webFit As WebBrowser

    ''' <summary>frmSizeQty's size labels and quantity boxes, index = size number.</summary>
    Friend lblSize() As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Parallel to lblSize: txtQty(i) is the quantity box for the size labelled by lblSize(i).
    ''' </summary>
    Friend txtQty() As FocusedTextBox.FocusedTextBox

    ''' <summary>The pattern preview drawing of the marker editor (frmYardage.CADPatterns).</summary>
    Friend gPatternsCAD As CADControl
    Friend gsDrawFrontCAD As CADControl
    Friend gsDrawBackCAD As CADControl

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

    Friend Sub LoadLayoutSetupControlArrays()
        cboShowGarment = frmLayoutSetup.cboShowGarment
        cboShowSeason = frmLayoutSetup.cboShowSeason
    End Sub

    Friend Sub LoadLayoutEditControlArrays()
        rtfEdit = frmLayoutEdit.rtfEdit
        ctrlPrintSys = frmLayoutEdit.PrintingSystem1
    End Sub

    Friend Sub LoadSizeQtyControlArrays()
        With frmSizeQty
            ' Builds fresh 20-element arrays on each call, so size numbers run from 0 to 19 and
            ' the order of this list fixes which control each index means.
            lblSize = {.lblSize0, .lblSize1, .lblSize2, .lblSize3, .lblSize4, .lblSize5, .lblSize6, .lblSize7, .lblSize8, .lblSize9,
                       .lblSize10, .lblSize11, .lblSize12, .lblSize13, .lblSize14, .lblSize15, .lblSize16, .lblSize17, .lblSize18, .lblSize19}
            txtQty = {.txtQty0, .txtQty1, .txtQty2, .txtQty3, .txtQty4, .txtQty5, .txtQty6, .txtQty7, .txtQty8, .txtQty9,
                      .txtQty10, .txtQty11, .txtQty12, .txtQty13, .txtQty14, .txtQty15, .txtQty16, .txtQty17, .txtQty18, .txtQty19}
        End With
    End Sub

End Module
