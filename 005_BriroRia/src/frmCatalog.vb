' Runs a style catalog screen. On load it binds three CAD controls to shared globals, loads
' catalog data and defaults, and fills a nav bar of garment groups and styles. It then either
' opens a preselected style on the Summary tab, or builds the catalog HTML and shows it in the
' embedded browser. Clicking a style link sets the shared garment type and style name and reopens
' the style record, while clicking a group caption rebuilds the HTML for that garment type.
' bIsLoading keeps checkbox and link events raised during start-up from triggering reloads.
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTab

''' <summary>
''' ComVisible is needed because the form is assigned to webCatalog.ObjectForScripting, which lets
''' script in the catalog page call the form's public members.
''' </summary>
<ComVisible(True)>
<PermissionSetAttribute(SecurityAction.Demand, Name:="FullTrust")>
Public Class frmCatalog
    ''' <summary>
    ''' Tag of the text box that last got focus; it stays -1 until one is entered and is used as the
    ''' index into ClickedTextBox by the context menu.
    ''' </summary>
    Dim senderTag As Integer = -1
    ''' <summary>
    ''' Tag of the clicked context menu item: 0 cut, 1 copy, 2 paste, 3 select all.
    ''' </summary>
    Dim menuTag As Integer = -1

    ''' <summary>
    ''' Starts True so handlers fired while controls initialize are ignored; the Finally block in
    ''' Load clears it.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim sMsg As String
    Dim iResponse As Integer
    ''' <summary>
    ''' While True, ExpandNavBar does nothing.
    ''' </summary>
    Dim bDoNotExpand As Boolean
    ''' <summary>
    ''' Reset before each style open and passed to CatalogOpenStyleRecord and CatalogUpdateBtn;
    ''' printing is allowed only while it is True.
    ''' </summary>
    Dim bSummaryLoaded As Boolean
    ''' <summary>
    ''' These two flags are handed to CatalogTabPageChanged on every tab change.
    ''' </summary>
    Dim bGuideSheetLoaded As Boolean
    Dim bYardageSummaryLoaded As Boolean

    Dim sTabSelected As String

    ''' <summary>
    ''' Built once when the form instance is created, so gsSystemPath must already be set by then.
    ''' </summary>
    ReadOnly sHTMLCatalog As String = gsSystemPath & "\Contents\HTML\catalog.htm"

    Private Sub frmCatalog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gActiveCAD = CAD1
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            gsFormFlag = Name
            gsHelpFlag = Name
            gbStyleSaved = False
            ' Exposes this form to page script and hides script error dialogs from the user.
            webCatalog.ObjectForScripting = Me
            webCatalog.ScriptErrorsSuppressed = True

            ResetStyleName(True)

            LoadCatalogArrays()

            ' Defaults are loaded for the incoming garment type before that type is cleared
            ' further down.
            LoadFitDefaultsRecord(giGarmentType)
            LoadDesignDefaultsRecord(giGarmentType)
            SetCADControls()

            LoadCatalogStylesNavBar()

            ResetStyleName(True)
            SetInitialMeasurements()

            ' The incoming type is kept because giGarmentType is zeroed next. When a style is
            ' opened it is replaced by the last saved type. Otherwise it moves to
            ' giTempGarmentType and giGarmentType stays 0, the same value ExpandNavBar sets before
            ' building the catalog HTML.
            Dim iIncomingGarmentType As Integer = giGarmentType
            giGarmentType = 0
            udtStyle.GarmentType = 0

            If gbOpenWithStyle Then

                udtStyle.StyleName = gsOpenStyleName
                giGarmentType = udtGlobal.LastSavedGarmentType
                giTempGarmentType = giGarmentType
                ViewSelectedStyleRecord()
                tabAll.SelectedTabPage = tabAll.TabPages(1)
                sTabSelected = "Summary"

            Else
                GenerateCatalogHTML()
                ' Navigate only when the generated file exists; otherwise the browser keeps its
                ' current content.
                If File.Exists(sHTMLCatalog) Then webCatalog.Navigate(sHTMLCatalog)
                giTempGarmentType = iIncomingGarmentType
                giGarmentType = 0
                ResetStyleName(True)
                sTabSelected = "Catalog"
            End If

            ' Runs in both branches. ExpandNavBar rebuilds the HTML again when chkExpand is
            ' checked and no style was opened.
            LoadCatalogForm()
            ExpandNavBar()

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        Finally

            ' Cleared even after an error, so the checkbox and link handlers become active.
            bIsLoading = False

            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Refits both preview drawings to the new form size.
    ''' </summary>
    Private Sub frmOpenStyle_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        CAD2.DelayZoomAllTool(100)
        CAD3.DelayZoomAllTool(100)
    End Sub

    ''' <summary>
    ''' Maps the page index to a name. A page outside the first four leaves sTabSelected at its
    ''' previous value.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        Try

            If e.Page Is tabAll.TabPages(0) Then
                sTabSelected = "Catalog"
            ElseIf e.Page Is tabAll.TabPages(1) Then
                sTabSelected = "Summary"
            ElseIf e.Page Is tabAll.TabPages(2) Then
                sTabSelected = "Photos"
            ElseIf e.Page Is tabAll.TabPages(3) Then
                sTabSelected = "Notes"
            End If

            CatalogTabPageChanged(sTabSelected, bGuideSheetLoaded, bYardageSummaryLoaded)

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' The flag is cleared first so a summary from an earlier style is not treated as loaded.
    ''' </summary>
    Friend Sub ViewSelectedStyleRecord()

        bSummaryLoaded = False

        CatalogOpenStyleRecord(bSummaryLoaded)

    End Sub

#Region "Toolstrip Buttons"

    Private Sub btnOpen_ItemClick(sender As Object, e As EventArgs) Handles btnPatterns.ItemClick
        CatalogOpenBtn()
    End Sub

    Private Sub btnDelete_ItemClick(sender As Object, e As EventArgs) Handles btnDelete.ItemClick
        CatalogDeleteBtn()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    ''' <summary>
    ''' The Done and Home buttons share this handler.
    ''' </summary>
    Private Sub btnDone_ItemClick(sender As Object, e As EventArgs) Handles btnDone.ItemClick, btnHome.ItemClick
        CatalogDoneBtn()
    End Sub

    Private Sub btnPE_ItemClick(sender As Object, e As EventArgs) Handles btnPE.ItemClick
        CatalogPEBtn()
    End Sub

    Private Sub btnUpdate_ItemClick(sender As Object, e As EventArgs) Handles btnUpdate.ItemClick
        CatalogUpdateBtn(bSummaryLoaded)
    End Sub

    Private Sub btnReport_ItemClick(sender As Object, e As EventArgs) Handles btnReport.ItemClick
        CatalogReportBtn()
    End Sub


    ''' <summary>
    ''' The three photo slots share each handler; sender tells the routine which slot was clicked.
    ''' </summary>
    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen0.Click, btnOpen1.Click, btnOpen2.Click
        CatalogOpenPhotoBtn(sender)
    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear0.Click, btnClear1.Click, btnClear2.Click
        CatalogClearPhotoBtn(sender)
    End Sub

    ''' <summary>
    ''' Nothing is printed until a style summary has been loaded.
    ''' </summary>
    Private Sub btnPrintSummary_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick
        If bSummaryLoaded Then
            CatalogPrintSummaryBtn()
        End If
    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReprint.ItemClick
        CatalogRePrintBtn()
    End Sub

    Private Sub btnEmail_ItemClick(sender As Object, e As EventArgs) Handles btnEmail.ItemClick
        frmEmail.ShowDialog()
    End Sub

#End Region

#Region "Checkboxes"

    ''' <summary>
    ''' Saves the choice to udtGlobal.OpenExpand and then applies it to every group.
    ''' </summary>
    Private Sub chkExpand_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpand.CheckedChanged

        If Not bIsLoading Then

            udtGlobal.OpenExpand = chkExpand.Checked

            ExpandNavBar()

        End If

    End Sub

    ''' <summary>
    ''' Reloads the nav bar with or without inactive styles. It then saves the current garment type
    ''' to giTempGarmentType and sets it to 0 before rebuilding the catalog page.
    ''' </summary>
    Private Sub chkShowAllStyles_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAllStyles.CheckedChanged

        If Not bIsLoading Then

            udtShow.ShowAllStyles = chkShowAllStyles.Checked
            LoadCatalogStylesNavBar()

            ResetStyleName(True)

            giTempGarmentType = giGarmentType
            giGarmentType = 0

            GenerateCatalogHTML()

            If File.Exists(sHTMLCatalog) Then webCatalog.Navigate(sHTMLCatalog)

        End If

    End Sub

    Private Sub chkStyleActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkStyleActive.CheckedChanged

        If Not bIsLoading Then

            ' Writes straight into the open style record; saving happens through the toolbar
            ' routines.
            udtStyle.StyleActive = chkStyleActive.Checked

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Lets other code open a named style, switch to the Summary tab and enable the Patterns
    ''' button. An empty name only sets giGarmentType and the style name, and opens nothing.
    ''' </summary>
    Public Sub GetOpenStyleName(sStyleName As String, iGarmentType As Integer)

        giGarmentType = iGarmentType
        udtStyle.StyleName = sStyleName

        If udtStyle.StyleName <> String.Empty Then

            udtDefault.GarmentType = giGarmentType

            If udtStyle.StyleName <> String.Empty Then
                ViewSelectedStyleRecord()
                tabAll.SelectedTabPage = tabAll.TabPages(1)
                btnPatterns.Enabled = True
                gbOpenWithStyle = False
            End If

        End If

    End Sub

#Region "Navbar"

    Private Sub navbarGarments_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles navbarGarments.LinkClicked

        Try
            If Not bIsLoading Then

                ' The link Tag holds the garment type and its caption is the style name.
                giGarmentType = CInt(e.Link.Item.Tag)
                udtStyle.StyleName = e.Link.Caption

                Cursor = Cursors.WaitCursor

                If udtStyle.StyleName <> String.Empty Then

                    udtDefault.GarmentType = giGarmentType

                    If udtStyle.StyleName <> String.Empty Then

                        ViewSelectedStyleRecord()
                        tabAll.SelectedTabPage = tabAll.TabPages(1)
                        gbOpenWithStyle = False
                    End If

                End If

                Cursor = Cursors.Default
            End If

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Only a hit on a group caption sets sGarmentGroup, so clicks on links or empty space do
    ''' nothing here. The caption is turned into a garment type by name.
    ''' </summary>
    Private Sub navbarGarments_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles navbarGarments.MouseDown

        Dim sGarmentName As String
        Dim sGarmentGroup As String = ""

        Try
            Dim hi As NavBarHitInfo
            hi = navbarGarments.CalcHitInfo(e.Location)

            If hi.HitTest = NavBarHitTest.GroupCaption Then

                If hi.Group IsNot Nothing And hi.Group.Caption IsNot Nothing Then sGarmentGroup = hi.Group.Caption

            End If

            If sGarmentGroup <> "" Then

                sGarmentName = hi.Group.Caption

                giGarmentType = GetGarmentTypeFromName(sGarmentName)

                If hi.HitTest = NavBarHitTest.GroupCaption Then

                    ' ExpandNavBar runs first. When chkExpand is checked and gbOpenWithStyle is
                    ' False, it sets giGarmentType to 0 before the HTML below is generated.
                    ExpandNavBar()

                    GenerateCatalogHTML()

                    If File.Exists(sHTMLCatalog) Then webCatalog.Navigate(sHTMLCatalog)

                Else

                    GenerateCatalogHTML()

                    If File.Exists(sHTMLCatalog) Then webCatalog.Navigate(sHTMLCatalog)

                End If

            End If

        Catch ex As Exception

            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(thisMethod, ex)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Sets every group's Expanded state from udtGlobal.OpenExpand; with zero groups the loop bound
    ''' is -1 and nothing runs.
    ''' </summary>
    Private Sub ExpandNavBar()

        If Not bDoNotExpand Then

            Dim iButtonCount As Integer = navbarGarments.Groups.Count - 1

            For i As Integer = 0 To iButtonCount
                navbarGarments.Groups(i).Expanded = udtGlobal.OpenExpand
            Next

            If chkExpand.Checked And Not gbOpenWithStyle Then

                giGarmentType = 0
                GenerateCatalogHTML()

                If File.Exists(sHTMLCatalog) Then webCatalog.Navigate(sHTMLCatalog)

            End If

            bDoNotExpand = False

        End If

    End Sub

#End Region

#Region "Cad Controls Initialization"

    ''' <summary>
    ''' CAD1 is the working view with preview off, while CAD2 and CAD3 are preview views. All three
    ''' hide construction points, scroll bars and handle points and share the global text height.
    ''' </summary>
    Private Sub SetCADControls()

        CAD1.SetTextHeight(-1, udtText.TextHeight)
        CAD1.SetConstructionPoint(False)
        CAD1.SetPreviewMode(False)
        CAD1.ShowScrollBars(False)
        CAD1.SetHandlePoint(False)

        CAD2.SetTextHeight(-1, udtText.TextHeight)
        CAD2.SetConstructionPoint(False)
        CAD2.SetPreviewMode(True)
        CAD2.ShowScrollBars(False)
        CAD2.SetHandlePoint(False)

        CAD3.SetTextHeight(-1, udtText.TextHeight)
        CAD3.SetConstructionPoint(False)
        CAD3.SetPreviewMode(True)
        CAD3.ShowScrollBars(False)
        CAD3.SetHandlePoint(False)

        CAD2.DelayZoomAllTool(100)
        CAD3.DelayZoomAllTool(100)

    End Sub

#End Region

#Region "Context Menu"

    ''' <summary>
    ''' Each text box's Tag is its index into ClickedTextBox for the context menu.
    ''' </summary>
    Private Sub TextBoxes_Enter(sender As Object, e As EventArgs) Handles txtStyleDescription.Enter, txtNotes.Enter
        senderTag = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)
    End Sub

    ''' <summary>
    ''' Tags other than 0 to 3 do nothing. If no text box has been entered yet, senderTag is still
    ''' -1, and any resulting exception is reported through GeneralError.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click, CopyToolStripMenuItem.Click, PasteToolStripMenuItem.Click, SelectAllToolStripMenuItem.Click

        menuTag = CInt(CType(sender, ToolStripMenuItem).Tag)

        Try
            Select Case menuTag
                Case 0
                    ClickedTextBox(senderTag).Cut()
                Case 1
                    ClickedTextBox(senderTag).Copy()
                Case 2
                    ClickedTextBox(senderTag).Paste()
                Case 3
                    ClickedTextBox(senderTag).SelectAll()
            End Select
        Catch ex As Exception
            Dim thisMethod As String = MyBase.Name & " " & System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try

    End Sub

#End Region

End Class
