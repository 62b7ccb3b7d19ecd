' Designer-side declarations for a DevExpress XtraForm: toolbar items, dock edges, rich-text
' editors, scrollable panels, check edits and picture boxes. Each control is a Friend WithEvents
' field, so a Handles clause anywhere in this partial class can attach to its events, and
' assigning a new object to a field moves those handlers to it.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports DevExpress.Utils


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkSort As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarEditItem hosts an in-place editor described by a repository item instead of owning a
    ''' control itself.
    ''' </summary>
    Friend WithEvents tbCalc As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' These four controls are the form's top, bottom, left and right edges where toolbars can
    ''' dock.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDefaults As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfDimensions As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' XtraScrollableControl shows scroll bars when its child controls extend past its visible
    ''' area.
    ''' </summary>
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optPanties5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents picBack As Windows.Forms.PictureBox
    Friend WithEvents picFront As Windows.Forms.PictureBox
    Friend WithEvents picStylePicFront As Windows.Forms.PictureBox
    Friend WithEvents picStylePicBack As Windows.Forms.PictureBox
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optCircle4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optCircle1 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Plain fields outside the designer's control list; with no initializer they start as 0 and
    ''' False until code sets them.
    ''' </summary>
    Private iResponse As Integer
    Private bIsLoading As Boolean

End Class
