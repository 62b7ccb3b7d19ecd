' Module-level fields hold references to controls on frmPatterns, frmHelp and frmPatternViewer, so
' other modules can reach those controls without naming the form. Each Load sub copies one form's
' controls into these fields, and a field stays Nothing until its matching sub has run.
' LoadPatternsControlArrays also sets gActiveCAD, so it must run before any code that draws
' through gActiveCAD or writes lblCmd; the dart tools, for example, clear lblCmd.Text when they
' finish.
Option Explicit On
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit

Module modControlArrays
    'Instanced from Pattern_Viewer.vb
    Friend tvStyles As TreeView
    Friend cboShowBodyType As ComboBoxEdit
    Friend cboShowView As ComboBoxEdit
    Friend cboShowSeason As ComboBoxEdit
    Friend cboShowGarment As ComboBoxEdit

    'From frmHelp
    Friend rtfEdit As RichEditControl
    Friend cmbLearning As ComboBoxEdit
    Friend cmbContents As ComboBoxEdit
    Friend cmbVideos As ComboBoxEdit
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
    Friend ctrlPrintLink As PrintableComponentLink
    Friend ctrlPrintSys As PrintingSystem

    'From frmPatterns.vb
    Friend lblCmd As Label
    Friend txtCopyLength As BarEditItem
    Friend sbcboWidth As BarEditItem
    Friend sbcboStyle As BarEditItem
    Friend sbcboType As BarEditItem
    Friend sbColorEdit As BarEditItem
    Friend ricboStyle As RepositoryItemComboBox

    ''' <summary>
    ''' Points the shared gActiveCAD at the patterns form's CAD1, so drawing calls made elsewhere
    ''' after this go to that control. The bar edit items and the combo repository item are copied
    ''' as well.
    ''' </summary>
    Friend Sub LoadPatternsControlArrays()

        gActiveCAD = frmPatterns.CAD1
        lblCmd = frmPatterns.lblCmd
        txtCopyLength = frmPatterns.txtCopyLength
        sbcboWidth = frmPatterns.sbcboWidth
        sbcboStyle = frmPatterns.sbcboStyle
        sbcboType = frmPatterns.sbcboType
        sbColorEdit = frmPatterns.sbColorEdit
        ricboStyle = frmPatterns.ricboStyle
    End Sub

    ''' <summary>
    ''' Copies the help form's tree views, browsers and combo boxes. The print fields come from
    ''' frmHelp's PrintableComponentLink1 and PrintingSystem1.
    ''' </summary>
    Friend Sub LoadHelpControlArrays()
        tvContents = frmHelp.tvContents
        tvIndex = frmHelp.tvIndex
        tvArticles = frmHelp.tvArticles
        tvVideos = frmHelp.tvVideos
        tvLearning = frmHelp.tvLearning
        tvClasses = frmHelp.tvClasses
        tvSettings = frmHelp.tvSettings
        tvFit = frmHelp.tvFit

        webClasses = frmHelp.webClasses
        webArticles = frmHelp.webArticles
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
    ''' Fills the style tree and the four filter combo boxes used by the pattern viewer.
    ''' </summary>
    Friend Sub LoadPatternSetupArrays()
        tvStyles = frmPatternViewer.tvStyles
        cboShowView = frmPatternViewer.cboShowView
        cboShowBodyType = frmPatternViewer.cboShowBodyType
        cboShowGarment = frmPatternViewer.cboShowGarment
        cboShowSeason = frmPatternViewer.cboShowSeason
    End Sub

End Module
