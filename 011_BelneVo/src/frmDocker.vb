' Declares the designer-held part of a DevExpress XtraForm: its child controls and a few
' form-level values. The controls are declared in runs, each pairing a GroupControl frame with an
' apply button and input editors such as check edits, text boxes, combo boxes and color pickers.
' XtraScrollableControl panels sit among these runs. The colors, message text and 2D points are
' kept at form level, so their values last across calls on the same form instance.
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports CCO
Imports DevExpress.XtraRichEdit.API.Native
Imports Emit = System.Reflection.Emit
Imports System.Math
Imports DevExpress.XtraRichEdit.Internal
Imports CADEngine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The scrollable panels are Private, so only this class can reach them. WithEvents lets a
    ''' method in the class subscribe to their events through a Handles clause, and assigning a new
    ''' instance to the field moves that subscription to it.
    ''' </summary>
    Private WithEvents XtraScrollableControl15 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl16 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl22 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl27 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl42 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl37 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl23 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl13 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl25 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl34 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl30 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl11 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl14 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl24 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Private WithEvents XtraScrollableControl28 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' Friend controls can be reached from any code in the same assembly, unlike the Private
    ''' panels. Renaming or retyping one can therefore break callers outside this form.
    ''' </summary>
    Friend WithEvents PictureBox51 As PictureBox
    ''' <summary>
    ''' optRA1 and optRA0 are CheckEdit controls. Whether they act as a mutually exclusive pair
    ''' depends on their configured radio group index, not on these declarations.
    ''' </summary>
    Friend WithEvents optRA1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optRA0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' fraSE is a GroupControl frame. Its apply button and four CheckButton controls are declared
    ''' right after it under the same SE stem.
    ''' </summary>
    Friend WithEvents fraSE As DevExpress.XtraEditors.GroupControl
    Private WithEvents XtraScrollableControl40 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSEApply As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A CheckButton keeps a pressed or released state rather than only firing a click, so cmdSE0
    ''' to cmdSE3 each carry an on/off value.
    ''' </summary>
    Friend WithEvents cmdSE3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraSZ As DevExpress.XtraEditors.GroupControl
    Private WithEvents XtraScrollableControl26 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdSZApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optScale2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optScale1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdSZDown1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZUp1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZDown0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSZUp0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSZ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' txtSZ0, txtSZ1, txtTEChangeRotation and txtCO use the FocusedTextBox type rather than a
    ''' DevExpress editor, so their members come from that type.
    ''' </summary>
    Friend WithEvents txtSZ0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtSZ1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraTEChange As DevExpress.XtraEditors.GroupControl
    Private WithEvents XtraScrollableControl29 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdTEChangeApply As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ColorEdit holds a Color picked from a drop-down. cboTEColorEdit and cboSLColorEdit are the
    ''' form's only two such editors.
    ''' </summary>
    Friend WithEvents cboTEColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboTEChangeHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTEChangeFont As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents _Label1_23 As Label
    Friend WithEvents txtTEChangeRotation As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraCO As DevExpress.XtraEditors.GroupControl
    Private WithEvents XtraScrollableControl36 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cmdCOApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label19 As Label
    Friend WithEvents txtCO As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit5 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit6 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents cboSLColorEdit As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents chkSLSetColor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRAPaste As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' A class-level Dim is Private. sMsg starts as Nothing, so any code that reads it before it is
    ''' assigned must allow for that.
    ''' </summary>
    Dim sMsg As String

    ''' <summary>
    ''' System.Drawing.Color is a structure, so these three fields start as Color.Empty rather than
    ''' Nothing until something assigns them.
    ''' </summary>
    Dim FillColor As System.Drawing.Color
    Dim iSLColor As System.Drawing.Color
    Dim iOFColor As System.Drawing.Color

    ''' <summary>
    ''' dpMaxWin, dpMinWin and dpCenterPt use the modStructures Point2d type.
    ''' </summary>
    Dim dpMaxWin As modStructures.Point2d
    Dim dpMinWin As modStructures.Point2d
    Dim dpCenterPt As modStructures.Point2d

End Class
