' Declares the fields of a help window built on a DevExpress XtraForm: tree views and combo boxes
' paired with embedded web browsers, tab pages, and toolbar buttons for zooming, saving and
' opening guides. A set of private strings and flags holds navigation state, and a set of folder
' paths is derived from gsSystemPath. Because the path fields are set by initializers, they are
' fixed when the form is created, so gsSystemPath must already hold its value before construction.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmHelp
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Visual Basic Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring controls WithEvents lets any Handles clause in this class attach to them; they
    ''' stay Nothing until assigned, so events cannot fire before then.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents tvContents As System.Windows.Forms.TreeView
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbContents As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents webContents As WebBrowser
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmbVideos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents webSettings As WebBrowser
    Friend WithEvents tvSettings As TreeView
    Friend WithEvents tabFit As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel9 As TableLayoutPanel
    Friend WithEvents tvFit As TreeView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents webFit As WebBrowser
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnChecklist As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRefCard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tabPrint As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webPrint As WebBrowser
    Friend WithEvents tbProjectsGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents webVideos As WebBrowser

    Private sDictItem As String
    Private sHelpItem As String
    Private bIsLoading As Boolean
    Private sModule As String
    Private sMsg As String
    Private iResponse As Integer
    Private sArticleName As String
    Private bFullScreenMode As Boolean
    Private bBrowserMode As Boolean
    Private sHTMLName As String
    Private sMovieName As String

    ''' <summary>
    ''' Each path ends in a backslash, so a file name can be appended directly; for example,
    ''' appending "a.html" to sArticlePath gives gsSystemPath &amp; "\Help\Articles\a.html".
    ''' </summary>
    Private sHelpCenterPath As String = gsSystemPath & "\Help\HelpCenter\"
    Private sArticlePath As String = gsSystemPath & "\Help\Articles\"
    Private sClassesPath As String = gsSystemPath & "\Help\Classes\"
    Private sGetFitPath As String = gsSystemPath & "\Help\GetFit\"
    Private sTutorialsPath As String = gsSystemPath & "\Help\Learning\"
    ''' <summary>
    ''' Unlike the folder paths above, this names a single file.
    ''' </summary>
    Private sSettingsHTML As String = gsSystemPath & "\Contents\HTML\Settings.html"
    Private iTabSelected As Integer

    ''' <summary>
    ''' The field initializers above run before InitializeComponent here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
