' Event handlers for a docked panel that drive the shared CAD canvas in gActiveCAD. The panel
' handles symbol placement from .sym files, showing, hiding and selecting size layers, and
' selection filters built from object kind, layer, style and width. Most handlers read controls,
' store the choice in shared fields (iSymPlaceDirection, iScaleDirection, bScaleProportional,
' SelFilter), then call gActiveCAD and finish with RedrawTool. Handlers that check bIsLoading do
' nothing while the form is being filled. One-shot selections follow a fixed order: set the
' filter, activate it, SelectAll, redraw, then clear and deactivate it so later picks are
' unfiltered.
Imports DevExpress.LookAndFeel
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class frmDockerOB
    Inherits XtraForm
    ''' <summary>
    ''' Hold the last value from the up/down nudge buttons; in these handlers each is written by one
    ''' button and at once converted back into the text box it was read from.
    ''' </summary>
    Dim q, r, u, v As Double

#Region "Object Forms"
    ''' <summary>
    ''' Enables the common editing controls first, then narrows them per symbol. Length-based shapes
    ''' get the length box, round shapes and drill holes get the diameter box, and single-instance
    ''' symbols lose copies and offset. Which direction options stay enabled matters later:
    ''' cmdYPApply demands a direction only when both are enabled. Case Else covers any name not
    ''' listed here, leaving no length, diameter or direction.
    ''' </summary>
    Private Sub cboYP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYP.SelectedIndexChanged
        ' Skipped during loading so filling the combo does not change enable states or move focus.
        If bIsLoading Then Return
        txtYP0.Enabled = True
        txtYP1.Enabled = True
        cmdYPApply.Enabled = True
        cmdYPAlign.Enabled = True
        cmdYPFlip0.Enabled = True
        cmdYPFlip1.Enabled = True
        cmdYPRotate.Enabled = True
        cmdYPScale.Enabled = True
        cmdYPTilt0.Enabled = True
        cmdYPTilt1.Enabled = True
        txtYPCopies.Enabled = True
        txtYPOffset.Enabled = True
        cboPSColorEdit.Enabled = True
        Select Case cboYP.Text
            Case "Vertical Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                ' Focus goes to the size field that applies to the chosen symbol, here and in the
                ' other cases.
                txtYPLength.Select()
            Case "Horizontal Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Circles", "Circle", "Filled Circle"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPDiam.Select()
            Case "Square", "Filled Square", "Diamond", "Filled Diamond", "Triangle", "Filled Triangle", "Star", "X Mark", "Cross"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Print Test Square"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                ' Print Test Square is the only case that turns colour editing back off after it
                ' was enabled above for every selection.
                cboPSColorEdit.Enabled = False
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPLength.Select()
            Case "Drill Holes", "Drill Hole"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPDiam.Select()
            Case "Place on Fold"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Grainlines", "One-way Grain", "Two-way Grain"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case Else
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' The direction comes from the Tag of the clicked option, so each Tag must hold a number CInt
    ''' can convert. cmdYPApply treats an iSymPlaceDirection of -1 as no direction chosen.
    ''' </summary>
    Private Sub optYPDirectionButtons(sender As Object, e As EventArgs) Handles optYPDirection0.Click, optYPDirection1.Click
        If bIsLoading Then Return
        Dim iDirection As Integer = CInt(CType(sender, CheckEdit).Tag)
        iSymPlaceDirection = iDirection
    End Sub

    ''' <summary>
    ''' Converts gdPasteLength to display units and rounds it. For example, with dUnits 10 and
    ''' RoundUnits 1, a paste length of 1.234 becomes 12.34 and is shown as "12.3".
    ''' </summary>
    Private Sub btnYPPaste_Click(sender As Object, e As EventArgs)
        txtYPOffset.Text = Math.Round(gdPasteLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Sub

    ''' <summary>
    ''' Validates the inputs, loads the symbol definitions for the chosen name, then switches the
    ''' canvas to user tool 2182. The symbol is placed by later canvas clicks, not by this handler.
    ''' </summary>
    Private Sub cmdYPApply_Click(sender As Object, e As EventArgs) Handles cmdYPApply.Click
        Try
            Dim sFileDXF As String
            Dim bIsLoaded As Boolean

            Dim iCopies As Integer
            ' A failed TryParse leaves iCopies at 0. When the copies box is disabled that failure
            ' is ignored: text "abc" gives 0 copies, the offset check below is skipped, and
            ' execution continues.
            If Not Integer.TryParse(txtYPCopies.Text, iCopies) AndAlso txtYPCopies.Enabled Then
                sMsg = "Please enter the number of copies."
                iResponse = CustomBox(sMsg, 1)
                txtYPCopies.Select()
                Exit Sub
            End If
            ' An offset is required only for two or more copies, and it is checked only for being
            ' empty, not for being numeric.
            If iCopies > 1 Then
                If txtYPOffset.Text = "" Then
                    sMsg = "Please enter an offset distance."
                    iResponse = CustomBox(sMsg, 1)
                    txtYPOffset.Select()
                    Exit Sub
                End If
            End If

            ' A direction is demanded only when cboYP_SelectedIndexChanged left both options
            ' enabled for the current symbol type.
            If optYPDirection0.Enabled = True And optYPDirection1.Enabled = True Then
                If iSymPlaceDirection = -1 Then
                    sMsg = "Please select vertical or horizontal direction for the symbol placement."
                    iResponse = CustomBox(sMsg, 1)
                    Exit Sub
                End If
            End If

            Dim sFile As String = cboYP.Text

            ' The combo text doubles as the file name, e.g. "Star" maps to
            ' gsSystemPath\Patterns\Symbols\Star.sym.
            sFileDXF = gsSystemPath & "\Patterns\Symbols\" & sFile & ".sym"

            ' When the file does not exist, loading is skipped, but the placement tool below is
            ' still started.
            If File.Exists(sFileDXF) Then
                bIsLoaded = gActiveCAD.LoadDXFDefs(sFileDXF)
            End If

            ' The tool id and a zeroed click counter are set before UserTool starts, so the tool's
            ' click handling begins from a clean count. glToolID is read after the tool is
            ' running.
            glCurrUserTool = 2182
            glClickCount = 0
            gActiveCAD.UserTool(1)
            glToolID = gActiveCAD.GetCurrentToolId()
            lblCmd.Text = "Place Symbols (PS):  CLICK or SNAP to place the symbol."
        Catch ex As Exception
            ' The error is logged under this method's name without showing a dialog.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ProcName, ex)
        End Try
    End Sub

    Private Sub cmdYPFlip0_Click(sender As Object, e As EventArgs) Handles cmdYPFlip0.Click
        FlipHorizontal()
    End Sub

    Private Sub cmdYPFlip1_Click(sender As Object, e As EventArgs) Handles cmdYPFlip1.Click
        FlipVertical()
    End Sub

    Private Sub cmdYPRotate_Click(sender As Object, e As EventArgs) Handles cmdYPRotate.Click
        RotateSymbols()
    End Sub

    Private Sub cmdYPTilt0_Click(sender As Object, e As EventArgs) Handles cmdYPTilt0.Click
        TiltSymbols(0)
    End Sub

    Private Sub cmdYPTilt1_Click(sender As Object, e As EventArgs) Handles cmdYPTilt1.Click
        TiltSymbols(1)
    End Sub

    ''' <summary>
    ''' Deletion asks for confirmation first, with CustomBox style 2 and a response of 2 taken as
    ''' yes. The file is removed only if it exists, then LoadSymbols rebuilds the list so the
    ''' deleted name disappears.
    ''' </summary>
    Private Sub cmdYPDelete_Click(sender As Object, e As EventArgs) Handles cmdYPDelete.Click
        Dim sFileDXF As String

        sFileDXF = gsSystemPath & "\Patterns\Symbols\" & cboYP.Text & ".sym"
        sMsg = "This command cannot be undone.  Delete the symbol " & cboYP.Text & "?"
        iResponse = CustomBox(sMsg, 2)
        If iResponse = 2 Then

            If System.IO.File.Exists(sFileDXF) Then
                Kill(sFileDXF)
            End If

            LoadSymbols()
        End If
    End Sub

    Private Sub cmdYPAlign_Click(sender As Object, e As EventArgs) Handles cmdYPAlign.Click
        AlignSymbols()
    End Sub

    Private Sub cmdYPScale_Click(sender As Object, e As EventArgs) Handles cmdYPScale.Click
        ' Scales using whichever direction optYPScale_Click stored last.
        ScaleSymbols(iScaleDirection)
    End Sub

    ''' <summary>
    ''' The stored flag controls whether txtYP0 and txtYP1 mirror each other in their TextChanged
    ''' handlers.
    ''' </summary>
    Private Sub chkYP_CheckedChanged(sender As Object, e As EventArgs) Handles chkYP.CheckedChanged
        If bIsLoading Then Return
        bScaleProportional = chkYP.Checked
    End Sub

    ''' <summary>
    ''' The scale direction comes from the Tag of the clicked option, so each Tag must be numeric.
    ''' </summary>
    Private Sub optYPScale_Click(sender As Object, e As EventArgs) Handles optYPScale1.Click, optYPScale2.Click
        Dim iDirection As Integer = CInt(CType(sender, CheckEdit).Tag)
        iScaleDirection = iDirection
    End Sub

    ''' <summary>
    ''' Nudges the value by one, so "2.5" becomes "3.5". CDbl throws on empty or non-numeric text,
    ''' and none of the four nudge handlers catches it. Each nudge also triggers the matching
    ''' TextChanged handler below.
    ''' </summary>
    Private Sub cmdYPUP0_Click(sender As Object, e As EventArgs) Handles cmdYPUp0.Click
        q = CDbl(txtYP0.Text) + 1
        txtYP0.Text = CStr(q)
    End Sub

    Private Sub cmdYPDown0_Click(sender As Object, e As EventArgs) Handles cmdYPDown0.Click
        r = CDbl(txtYP0.Text) - 1
        txtYP0.Text = CStr(r)
    End Sub

    Private Sub cmdYPUp1_Click(sender As Object, e As EventArgs) Handles cmdYPUp1.Click
        u = CDbl(txtYP1.Text) + 1
        txtYP1.Text = CStr(u)
    End Sub

    Private Sub cmdYPDown1_Click(sender As Object, e As EventArgs) Handles cmdYPDown1.Click
        v = CDbl(txtYP1.Text) - 1
        txtYP1.Text = CStr(v)
    End Sub

    ''' <summary>
    ''' In proportional mode each box copies its text into the other. The other box's handler then
    ''' writes the same text straight back.
    ''' </summary>
    Private Sub txtYP0_TextChanged(sender As Object, e As EventArgs) Handles txtYP0.TextChanged
        If bIsLoading Then Return
        If bScaleProportional = True Then txtYP1.Text = txtYP0.Text
    End Sub

    Private Sub txtYP1_TextChanged(sender As Object, e As EventArgs) Handles txtYP1.TextChanged
        If bIsLoading Then Return
        If bScaleProportional = True Then txtYP0.Text = txtYP1.Text
    End Sub

    ''' <summary>
    ''' SelectSymbolsByName returns a count of matches. A positive count redraws and zooms to the
    ''' selection; zero or less shows a not-found message.
    ''' </summary>
    Private Sub cmdSymSelect_Click(sender As Object, e As EventArgs) Handles cmdSymSelect.Click
        Dim i As Integer
        Dim sSymbol As String

        sSymbol = txtSymSelect.Text

        i = gActiveCAD.SelectSymbolsByName(sSymbol)
        If i > 0 Then
            gActiveCAD.RedrawTool()
            gActiveCAD.ZoomSelectedTool()
        Else
            sMsg = "Symbol " & sSymbol & " not found."
            iResponse = CustomBox(sMsg, 1)
        End If
    End Sub

#End Region

#Region "Sizes"

    ''' <summary>
    ''' Size layers are numbered from 50, so list index 0 is layer 50 and index 3 is layer 53. This
    ''' handler has no SelectedIndex guard; the button is enabled by lstSize_Click once the list is
    ''' clicked.
    ''' </summary>
    Private Sub cmdSizeShow_Click(sender As Object, e As EventArgs) Handles cmdSizeShow.Click
        gActiveCAD.SetLayerDisplay(lstSizes.SelectedIndex + 50, True)
        ' The size manager is reloaded after the display change and before the redraw.
        LoadSizeManager()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub cmdSizeSelect_Click(sender As Object, e As EventArgs) Handles cmdSizeSelect.Click
        If bIsLoading Then Return
        If lstSizes.SelectedIndex < 0 Then Return

        ' Filters on the size layer alone, with -1 in the other positions, the same value
        ' cmdSFReset uses to clear each criterion. The filter is cleared and deactivated after
        ' SelectAll, so the selection remains but later picks are unfiltered.
        gActiveCAD.SetSelectionFilter(-1, lstSizes.SelectedIndex + 50, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub

    Private Sub lstSize_Click(sender As Object, e As EventArgs) Handles lstSizes.Click
        cmdSizeShow.Enabled = True
    End Sub

    Private Sub cmdSizeHide_Click(sender As Object, e As EventArgs) Handles cmdSizeHide.Click
        If bIsLoading Then Return
        If lstSizes.SelectedIndex < 0 Then Return

        gActiveCAD.SetLayerDisplay(lstSizes.SelectedIndex + 50, False)
        LoadSizeManager()
        gActiveCAD.RedrawTool()
    End Sub

    ''' <summary>
    ''' Checks pattern name, size range and size in that order and stops at the first empty one. It
    ''' then derives upper-case group and size names and the size layer, e.g. size index 2 gives
    ''' layer 52.
    ''' </summary>
    Private Sub cmdNameGroup_Click(sender As Object, e As EventArgs) Handles cmdNameGroup.Click
        Try
            Dim sGrp As String
            Dim sSize As String
            Dim lSize As Long

            If txtPatternName.Text = "" Then
                sMsg = "Please enter pattern name."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            If cboSizeRange.Text = "" Then
                sMsg = "Please select a size range."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            If cboSizes.Text = "" Then
                sMsg = "Please select a size."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            sGrp = txtPatternName.Text.ToUpper
            sSize = cboSizes.Text.ToUpper
            lSize = cboSizes.SelectedIndex + 50

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ProcName, ex)
        End Try
    End Sub

#End Region

#Region "Object Manager Select Region"

    ''' <summary>
    ''' Applies the criteria collected in SelFilter by the combo and width handlers. Unlike the
    ''' one-shot select buttons, it leaves the filter active until cmdSFReset turns it off.
    ''' </summary>
    Private Sub cmdSFApply_Click(sender As Object, e As EventArgs) Handles cmdSFApply.Click
        gActiveCAD.SetSelectionFilter(SelFilter.Kind, SelFilter.Layer, -1, SelFilter.Style, SelFilter.Width)
        gActiveCAD.SetSelectionFilterActive(True)
        gActiveCAD.SelectAll()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub cboSFObject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSFObject.SelectedIndexChanged
        ' Maps the combo position to the object kind code used by SetSelectionFilter. An index
        ' outside 0 to 7, such as -1 when nothing is selected, leaves Kind unchanged.
        Select Case cboSFObject.SelectedIndex

            Case 0
                SelFilter.Kind = -1      'all objects
            Case 1
                SelFilter.Kind = 1       'line object
            Case 2
                SelFilter.Kind = 8       'polyline
            Case 3
                SelFilter.Kind = 3       'rectangle
            Case 4
                SelFilter.Kind = 102     'centerline intersect CL
            Case 5
                SelFilter.Kind = 2       'arcs and circles
            Case 6
                SelFilter.Kind = 14      'sew
            Case 7
                SelFilter.Kind = 7       'buttonhole symbols

        End Select
    End Sub

    Private Sub cboSFType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSFType.SelectedIndexChanged
        ' Maps the combo position to a layer number, so list order and layer numbers differ. Index
        ' 0 is layer 14, for example, and an unlisted index leaves Layer unchanged.
        Select Case cboSFType.SelectedIndex

            Case 0
                SelFilter.Layer = 14        'sewline
            Case 1
                SelFilter.Layer = 1         'foldline
            Case 2
                SelFilter.Layer = 8         'cutline
            Case 3
                SelFilter.Layer = 11        'guideline()
            Case 4
                SelFilter.Layer = 40        'buttonhole CL
            Case 5
                SelFilter.Layer = 7         'placement line
            Case 6
                SelFilter.Layer = 6        'annotation
            Case 7
                SelFilter.Layer = 17        'ungroupable
            Case 8
                SelFilter.Layer = 49        'design curve
            Case 9
                SelFilter.Layer = 15         'facing
            Case 10
                SelFilter.Layer = 4        '3D
            Case 11
                SelFilter.Layer = 16        'Internal
            Case 12
                SelFilter.Layer = 47        'temporary
        End Select

    End Sub

    ''' <summary>
    ''' Returns every criterion to -1, or Color.Empty for colour, and puts the combos back to their
    ''' "All" entries. It then deactivates the filter, redraws and clears the selection.
    ''' </summary>
    Private Sub cmdSFReset_Click(sender As Object, e As EventArgs) Handles cmdSFReset.Click
        SelFilter.Width = -1
        SelFilter.Style = -1
        SelFilter.Color = Color.Empty
        SelFilter.Layer = -1
        SelFilter.Kind = -1

        cboSFObject.Text = "All Objects"
        cboSFType.Text = "All Types"

        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        gActiveCAD.DeSelectAll()
    End Sub

    Private Sub cboSFStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSFStyle.SelectedIndexChanged
        If bIsLoading Then Return
        Dim iStyle As Integer = cboSFStyle.SelectedIndex
        ' The list position is translated through LineStyleArray rather than used directly as the
        ' style value.
        SelFilter.Style = LineStyleArray(iStyle)
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, so unchecking a width button also writes its Tag as
    ''' the filter width.
    ''' </summary>
    Private Sub SFWidthButtons_CheckedChanged(sender As Object, e As EventArgs) Handles chbtnSFWidth0.CheckedChanged, chbtnSFWidth1.CheckedChanged, chbtnSFWidth2.CheckedChanged, chbtnSFWidth3.CheckedChanged, chbtnSFWidth4.CheckedChanged
        If bIsLoading Then Return
        Dim objButton As CheckButton
        objButton = CType(sender, CheckButton)
        If objButton IsNot Nothing Then
            SelFilter.Width = CInt(objButton.Tag)
        End If

    End Sub

    Private Sub cmdSYApply_Click(sender As Object, e As EventArgs) Handles cmdSYApply.Click
        SaveSymbolEvent()
    End Sub

    ''' <summary>
    ''' The button Tag is a menu position, not a layer number: Tag 0 selects layer 1 (foldline), Tag
    ''' 1 selects layer 14 (sewline). The filter is used for one SelectAll and then cleared.
    ''' </summary>
    Private Sub cmdOMSelect_Click(sender As Object, e As EventArgs) Handles cmdOMSelect0.Click, cmdOMSelect1.Click, cmdOMSelect2.Click, cmdOMSelect3.Click, cmdOMSelect4.Click, cmdOMSelect5.Click, cmdOMSelect6.Click, cmdOMSelect7.Click, cmdOMSelect8.Click, cmdOMSelect9.Click, cmdOMSelect10.Click, cmdOMSelect14.Click, cmdOMSelect15.Click
        If bIsLoading Then Return
        Dim objButton As SimpleButton
        Dim iLayer As Integer

        objButton = CType(sender, SimpleButton)
        If objButton IsNot Nothing Then
            iLayer = CInt(objButton.Tag)
            Select Case iLayer
                Case 0
                    gActiveCAD.SetSelectionFilter(-1, 1, -1, -1, -1)    'foldline
                Case 1
                    gActiveCAD.SetSelectionFilter(-1, 14, -1, -1, -1)   'sewline
                Case 2
                    gActiveCAD.SetSelectionFilter(-1, 8, -1, -1, -1)    'cutline
                Case 3
                    gActiveCAD.SetSelectionFilter(-1, 11, -1, -1, -1)   'choice line
                Case 4
                    gActiveCAD.SetSelectionFilter(-1, 40, -1, -1, -1)   'buttonhole CL
                Case 5
                    gActiveCAD.SetSelectionFilter(-1, 7, -1, -1, -1)    'placement line
                Case 6
                    gActiveCAD.SetSelectionFilter(-1, 49, -1, -1, -1)   'design curve
                Case 7
                    gActiveCAD.SetSelectionFilter(-1, 4, -1, -1, -1)    'dimension
                Case 8
                    gActiveCAD.SetSelectionFilter(-1, 15, -1, -1, -1)   'facing
                Case 9
                    gActiveCAD.SetSelectionFilter(-1, 13, -1, -1, -1)   'pattern background
                Case 10
                    gActiveCAD.SetSelectionFilter(-1, 16, -1, -1, -1)   'secondary design (internal)
                Case 11
                    gActiveCAD.SetSelectionFilter(-1, 5, -1, -1, -1)    'workspace boundary
                Case 12
                    gActiveCAD.SetSelectionFilter(-1, 9, -1, -1, -1)    'notches
                Case 13
                    gActiveCAD.SetSelectionFilter(-1, 10, -1, -1, -1)   'pattern piece
                Case 14
                    gActiveCAD.SetSelectionFilter(-1, 6, -1, -1, -1)    'annotation
                Case 15
                    gActiveCAD.SetSelectionFilter(-1, 17, -1, -1, -1)   'ungroupable
            End Select
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
        End If
    End Sub

    ''' <summary>
    ''' Shared by every layer checkbox. Rather than updating only the box that changed, it reapplies
    ''' all thirteen layer visibilities from the current check states, so the result does not depend
    ''' on which box fired. It has no bIsLoading guard.
    ''' </summary>
    Private Sub chkOM0_CheckedChanged(sender As Object, e As EventArgs) Handles chkOM0.CheckedChanged, chkOM14.CheckedChanged, chkOM1.CheckedChanged, chkOM2.CheckedChanged, chkOM3.CheckedChanged, chkOM4.CheckedChanged, chkOM5.CheckedChanged, chkOM6.CheckedChanged, chkOM7.CheckedChanged, chkOM8.CheckedChanged, chkOM9.CheckedChanged, chkOM10.CheckedChanged, chkOM15.CheckedChanged
        gActiveCAD.SetLayerDisplay(1, chkOM0.Checked)    'foldline
        gActiveCAD.SetLayerDisplay(14, chkOM1.Checked)   'sewline
        gActiveCAD.SetLayerDisplay(8, chkOM2.Checked)    'cutline
        gActiveCAD.SetLayerDisplay(11, chkOM3.Checked)   'choice line
        gActiveCAD.SetLayerDisplay(40, chkOM4.Checked)   'buttonhole CL
        gActiveCAD.SetLayerDisplay(7, chkOM5.Checked)    'placement line
        gActiveCAD.SetLayerDisplay(49, chkOM6.Checked)   'design curve
        gActiveCAD.SetLayerDisplay(4, chkOM7.Checked)    'dimension
        gActiveCAD.SetLayerDisplay(15, chkOM8.Checked)   'facing
        gActiveCAD.SetLayerDisplay(13, chkOM9.Checked)   'pattern background
        gActiveCAD.SetLayerDisplay(16, chkOM10.Checked)  'secondary design
        gActiveCAD.SetLayerDisplay(6, chkOM14.Checked)   'annotation
        gActiveCAD.SetLayerDisplay(17, chkOM15.Checked)  'ungroupable
        ' A single redraw after all visibility changes instead of one per layer.
        gActiveCAD.RedrawTool()

    End Sub

#End Region

End Class
