' Drives the symbol, size, selection-filter and layer-visibility panels of the docking form by
' turning button, check box and combo events into calls on the shared CAD object gActiveCAD. Most
' selection handlers follow one order: set a filter with SetSelectionFilter, activate it if that
' succeeded, call SelectAll, redraw, then clear and deactivate the filter so it does not affect
' later selections. Module-level state links the handlers: bIsLoading blocks reactions while
' controls are filled, bScaleProportional couples the two scale boxes, iScaleDirection feeds
' scaling, and SelFilter collects filter fields until Apply.
Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports System.Reflection
Imports System.Data.SqlServerCe
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Hands the tilt to the shared TiltSymbols routine with argument 1.
    ''' </summary>
    Private Sub cmdYPTilt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPTilt1.Click
        TiltSymbols(1)
    End Sub

    Private Sub cmdYPDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPDelete.Click
        Dim sPath As String
        ' The symbol file is looked up by the combo text under the system path, so deleting only
        ' works when that text names an existing .sym file.
        sPath = gsSystemPath & "\Patterns\Symbols\" & cboYP.Text & ".sym"
        sMsg = "This command cannot be undone.  Delete the symbol " & cboYP.Text & "?"
        iResponse = CustomBox(sMsg, 2)
        ' Only a response of 2 from the two-button prompt goes ahead; any other answer leaves the
        ' file and the list alone.
        If iResponse = 2 Then
            If System.IO.File.Exists(sPath) Then
                Kill(sPath)
            End If
            ' The symbol list is reloaded even when the file was already gone, so the combo always
            ' reflects what is on disk.
            LoadSymbols()
        End If
    End Sub

    Private Sub cmdYPAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPAlign.Click
        AlignSymbols()
    End Sub

    Private Sub cmdYPScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPScale.Click
        ' Uses the direction last stored by optYPScale_Click, so the option buttons must have been
        ' clicked (or iScaleDirection set elsewhere) before scaling.
        ScaleSymbols(iScaleDirection)
    End Sub

    Private Sub chkYP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYP.CheckedChanged
        ' Ignored while the form is loading so that setting the check box in code does not
        ' overwrite the saved proportional setting.
        If bIsLoading = False Then
            bScaleProportional = chkYP.Checked
        End If
    End Sub

    Private Sub optYPScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYPScale2.Click, optYPScale1.Click
        ' Each option button carries its direction as an integer in Tag; both buttons share this
        ' handler and differ only by that Tag.
        Dim iResult As Integer = CType(DirectCast(sender, CheckEdit).Tag, Integer)
        iScaleDirection = iResult
    End Sub

    ''' <summary>
    ''' These fields only hold the last result of the four up/down handlers below and are not read
    ''' elsewhere in this file.
    ''' </summary>
    Private r, t, u, v As Double
    Private Sub cmdYPUP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPUp0.Click
        ' With implicit conversion the text is parsed as a number before adding, so "2.5" becomes
        ' 3.5; text that is not numeric makes the conversion throw.
        r = txtYP0.Text + 1
        txtYP0.Text = r
    End Sub

    Private Sub cmdYPDown0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPDown0.Click
        ' Same parse-and-step as the up button but subtracting one, so "0" becomes -1.
        t = txtYP0.Text - 1
        txtYP0.Text = t
    End Sub

    Private Sub cmdYPUp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPUp1.Click
        ' Steps the second scale box; when proportional scaling is on, the TextChanged handlers
        ' copy the new value into the first box too.
        u = txtYP1.Text + 1
        txtYP1.Text = u
    End Sub

    Private Sub cmdYPDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYPDown1.Click
        v = txtYP1.Text - 1
        txtYP1.Text = v
    End Sub

    Private Sub txtYP0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYP0.TextChanged
        ' Skipped during loading so filling both boxes from saved values does not make one
        ' overwrite the other.
        If bIsLoading = False Then
            If bScaleProportional = True Then
                ' In proportional mode the two boxes are kept equal by copying the text across;
                ' txtYP1_TextChanged does the reverse.
                txtYP1.Text = txtYP0.Text
            End If
        End If
    End Sub

    Private Sub txtYP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYP1.TextChanged
        If bIsLoading = False Then
            If bScaleProportional = True Then
                txtYP0.Text = txtYP1.Text
            End If
        End If
    End Sub

    ' Symbol Manager
    Private Sub cmdSymSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSymSelect.Click
        Dim sName As String
        Dim lRec As Integer
        sName = txtSymSelect.Text
        ' The returned count is used as a found/not found test; the name is passed exactly as
        ' typed.
        lRec = gActiveCAD.SelectSymbolsByName(sName)
        If lRec > 0 Then
            ' Redraw first so the new selection is shown, then zoom to fit the selected symbols.
            gActiveCAD.RedrawTool()
            gActiveCAD.ZoomSelectedTool()
        Else
            sMsg = "Symbol " & sName & " not found."
            CustomBox(sMsg, 1)
        End If
    End Sub

#Region "Size Manager"
    Private Sub cmdSizeShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSizeShow.Click
        ' Sizes live on layers numbered from 50 by list position, so the first size is layer 50
        ' and the fourth is layer 53.
        gActiveCAD.SetLayerDisplay(lstSizes.SelectedIndex + 50, True)
        ' The manager list is reloaded after the change so its display reflects the new layer
        ' state before the drawing is redrawn.
        LoadSizeManager()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub cmdSizeSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSizeSelect.Click
        If bIsLoading = False Then
            ' Only the layer argument is set; the -1 values leave the other filter fields open, so
            ' every object on that size layer is picked.
            Dim bResult As Boolean = gActiveCAD.SetSelectionFilter(-1, lstSizes.SelectedIndex + 50, -1, -1, -1)
            If bResult = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If

            bResult = gActiveCAD.SelectAll()
            If bResult = True Then
                gActiveCAD.RedrawTool()
            End If
            ' The filter is cleared and deactivated after the selection so later selections in the
            ' drawing are not limited to this size.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
        End If
    End Sub

    Private Sub lstSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSizes.Click
        ' Show stays disabled until the user clicks an entry, so a size is chosen before its layer
        ' is displayed.
        cmdSizeShow.Enabled = True
    End Sub

    Private Sub cmdSizeHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSizeHide.Click
        If bIsLoading = False Then
            ' Same layer numbering as Show (position plus 50), but turning the layer off.
            gActiveCAD.SetLayerDisplay(lstSizes.SelectedIndex + 50, False)
            LoadSizeManager()
            gActiveCAD.RedrawTool()
        End If
    End Sub

    Private Sub cmdNameGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNameGroup.Click
        Try
            ' name selected objects
            Dim sPatternName As String
            Dim sSizeName As String
            Dim sSizeNumber As Long
            ' The three inputs are checked in order and the first empty one stops the command with
            ' its own message, so the user fixes them one at a time.
            If txtPatternName.Text = String.Empty Then
                sMsg = "Please enter pattern name."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If cboSizeRange.Text = String.Empty Then
                sMsg = "Please select a size range."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If cboSizes.Text = String.Empty Then
                sMsg = "Please select a size."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            sPatternName = txtPatternName.Text.ToUpper
            sSizeName = cboSizes.Text.ToUpper
            ' Uses the same plus-50 numbering as the Size Manager layers, so the size picked here
            ' names the group on the matching size layer.
            sSizeNumber = cboSizes.SelectedIndex + 50
            NameGroupEvent(sSizeName, sSizeNumber)
        Catch ex As Exception
            Dim st As String
            st = MethodBase.GetCurrentMethod().Name
            ' Failures are logged under this method's name without showing a dialog, so the user
            ' sees no error.
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub

    Private Sub cboSizeRanges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSizeRange.SelectedIndexChanged
        Try
            If cboSizeRange.Text = String.Empty Then Exit Sub
            ' The range name must be set before LoadSizeRangeRecord, which fills SizeCount and
            ' Sizes for that name; the loop below reads them.
            udtSizeRange.SizeRangeName = cboSizeRange.Text
            LoadSizeRangeRecord()
            cboSizes.Enabled = True
            ' The size list is cleared before filling so switching ranges does not keep sizes from
            ' the previous range.
            cboSizes.Properties.Items.Clear()
            For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
                cboSizes.Properties.Items.Add(udtSizeRange.Sizes(iCount))
            Next
        Catch ex As Exception
            Dim st As String
            st = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(st, ex)
        End Try
    End Sub

    Private Sub cboShowBodyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboShowBodyType.SelectedIndexChanged
        ' The body type is taken straight from the combo position.
        udtGlobal.BodyType = cboShowBodyType.SelectedIndex
        ' Clearing the range name and emptying and disabling the size list forces the user to pick
        ' a range again for the new body type before choosing a size.
        udtSizeRange.SizeRangeName = String.Empty
        LoadSizeRangesComboBox()
        cboSizes.Enabled = False
        cboSizes.Properties.Items.Clear()
    End Sub
#End Region

#Region "Selection Filter"
    Private Sub cmdSFApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSFApply.Click
        ' Builds the filter from the fields gathered by the combos and width buttons; the third
        ' argument is always -1 and SelFilter.Color is not passed.
        bReturnVal = gActiveCAD.SetSelectionFilter(SelFilter.Kind, SelFilter.Layer, -1, SelFilter.Style, SelFilter.Width)
        If bReturnVal = True Then
            gActiveCAD.SetSelectionFilterActive(True)
        End If
        ' Unlike the other apply handlers, the filter is left active here, so it keeps applying
        ' until Reset turns it off.
        bReturnVal = gActiveCAD.SelectAll()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub cboSFObject_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSFObject.SelectedIndexChanged
        ' Maps the list position to the object kind code the CAD engine expects; positions outside
        ' 0 to 7 leave the previous Kind in place.
        Select Case cboSFObject.SelectedIndex
            Case 0
                SelFilter.Kind = -1 ' All Objects
            Case 1
                SelFilter.Kind = 1 ' Line
            Case 2
                SelFilter.Kind = 8 ' Circle
            Case 3
                SelFilter.Kind = 3 ' Arc
            Case 4
                SelFilter.Kind = 102 ' Text
            Case 5
                SelFilter.Kind = 2 ' Point
            Case 6
                SelFilter.Kind = 14 ' Symbol
            Case 7
                SelFilter.Kind = 7 ' Polyline
        End Select
    End Sub

    Private Sub cboSFType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSFType.SelectedIndexChanged
        ' Maps the list position to a layer number; these are the same layer numbers used by the
        ' visibility check boxes and select buttons below, for example position 8 gives layer 49.
        Select Case cboSFType.SelectedIndex
            Case 0
                SelFilter.Layer = 14 ' bodies
            Case 1
                SelFilter.Layer = 1 ' Design
            Case 2
                SelFilter.Layer = 8 ' Revisions
            Case 3
                SelFilter.Layer = 11 ' Plans
            Case 4
                SelFilter.Layer = 40 ' Patterns
            Case 5
                SelFilter.Layer = 7 ' Markers
            Case 6
                SelFilter.Layer = 6
            Case 7
                SelFilter.Layer = 17 ' X Points
            Case 8
                SelFilter.Layer = 49 ' Model Points
            Case 9
                SelFilter.Layer = 15
            Case 10
                SelFilter.Layer = 4
            Case 11
                SelFilter.Layer = 16
            Case 12
                SelFilter.Layer = 47
        End Select
    End Sub

    Private Sub cmdSFReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSFReset.Click
        ' Every filter field goes back to -1 (and the colour to empty), the value the filter calls
        ' treat as "any".
        SelFilter.Width = -1
        SelFilter.Style = -1
        SelFilter.Color = Color.Empty
        SelFilter.Layer = -1
        SelFilter.Kind = -1
        ' The combos are reset by text to their first entries so the display matches the cleared
        ' fields.
        cboSFObject.Text = "All Objects"
        cboSFType.Text = "All Types"
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        ' After turning the filter off, the current selection is dropped as well.
        Dim bResult As Boolean = gActiveCAD.DeSelectAll()
    End Sub

    Private Sub cboSFStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSFStyle.SelectedIndexChanged
        ' Skipped while loading so filling the combo does not write a style into the filter.
        If bIsLoading = True Then Exit Sub
        Dim iLStyle As Integer = cboSFStyle.SelectedIndex
        ' The combo position indexes LineStyleArray, which gives the style code stored in the
        ' filter.
        SelFilter.Style = LineStyleArray(iLStyle)
    End Sub

    Private Sub SFWidthButtons_CheckedChanged(sender As Object, e As EventArgs) Handles chbtnSFWidth4.CheckedChanged, chbtnSFWidth3.CheckedChanged, chbtnSFWidth2.CheckedChanged, chbtnSFWidth1.CheckedChanged, chbtnSFWidth0.CheckedChanged
        If bIsLoading = True Then Exit Sub
        Dim cb As DevExpress.XtraEditors.CheckButton = CType(sender, DevExpress.XtraEditors.CheckButton)
        If cb IsNot Nothing Then
            ' Each width button holds its width in Tag, and the five buttons share this handler.
            SelFilter.Width = CInt(cb.Tag)
        End If
    End Sub

    Private Sub cmdSYApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSYApply.Click
        ' Saving the symbol settings is handled entirely by SaveSymbolEvent.
        SaveSymbolEvent()
    End Sub

#End Region

#Region "Object Visibility"
    Private Sub cmdOMSelect_Click(sender As Object, e As EventArgs) Handles cmdOMSelect15.Click, cmdOMSelect14.Click, cmdOMSelect8.Click, cmdOMSelect10.Click, cmdOMSelect9.Click, cmdOMSelect7.Click, cmdOMSelect6.Click, cmdOMSelect5.Click, cmdOMSelect4.Click, cmdOMSelect3.Click, cmdOMSelect2.Click, cmdOMSelect1.Click, cmdOMSelect0.Click
        If bIsLoading = True Then Exit Sub
        Dim cs As SimpleButton = CType(sender, SimpleButton)
        If cs IsNot Nothing Then
            ' Each select button's Tag picks a layer, and the layer for a tag is the one the check
            ' box of the same number shows or hides, for example tag 6 and chkOM6 both use layer
            ' 49. Tags 11 to 13 have no matching check box in this file.
            Dim iType As Integer = CType(cs.Tag, Integer)
            Select Case iType
                Case 0
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 1, -1, -1, -1)
                Case 1
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 14, -1, -1, -1)
                Case 2
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 8, -1, -1, -1)
                Case 3
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 11, -1, -1, -1)
                Case 4
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 40, -1, -1, -1)
                Case 5
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 7, -1, -1, -1)
                Case 6
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 49, -1, -1, -1)
                Case 7
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 4, -1, -1, -1)
                Case 8
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 15, -1, -1, -1)
                Case 9
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 13, -1, -1, -1)
                Case 10
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 16, -1, -1, -1)
                Case 11
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 5, -1, -1, -1)
                Case 12
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 9, -1, -1, -1)
                Case 13
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 10, -1, -1, -1)
                Case 14
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 6, -1, -1, -1)
                Case 15
                    bReturnVal = gActiveCAD.SetSelectionFilter(-1, 17, -1, -1, -1)
            End Select
            ' The filter is turned on only if it was accepted; SelectAll then runs either way,
            ' unfiltered if it was refused.
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
            gActiveCAD.RedrawTool()
            ' Clearing and deactivating at the end keeps this one-off layer selection from
            ' limiting later selections.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
        End If
    End Sub

    Private Sub chkOM0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOM15.CheckedChanged, chkOM14.CheckedChanged, chkOM0.CheckedChanged, chkOM1.CheckedChanged, chkOM2.CheckedChanged, chkOM3.CheckedChanged, chkOM4.CheckedChanged, chkOM5.CheckedChanged, chkOM6.CheckedChanged, chkOM7.CheckedChanged, chkOM8.CheckedChanged, chkOM9.CheckedChanged, chkOM10.CheckedChanged
        ' Every check box change rewrites all thirteen layers from the current states, so one
        ' shared handler stays correct whichever box changed, followed by a single redraw.
        gActiveCAD.SetLayerDisplay(1, chkOM0.Checked)
        gActiveCAD.SetLayerDisplay(14, chkOM1.Checked) ' bodies
        ' The layer numbers here match the Object Type combo and the select buttons, so the same
        ' layer is shown, hidden, filtered or selected from each panel.
        gActiveCAD.SetLayerDisplay(8, chkOM2.Checked)
        gActiveCAD.SetLayerDisplay(11, chkOM3.Checked)
        gActiveCAD.SetLayerDisplay(40, chkOM4.Checked)
        gActiveCAD.SetLayerDisplay(7, chkOM5.Checked) ' Markers
        gActiveCAD.SetLayerDisplay(49, chkOM6.Checked) ' Model Points
        gActiveCAD.SetLayerDisplay(4, chkOM7.Checked)
        gActiveCAD.SetLayerDisplay(15, chkOM8.Checked)
        gActiveCAD.SetLayerDisplay(13, chkOM9.Checked)
        gActiveCAD.SetLayerDisplay(16, chkOM10.Checked)
        gActiveCAD.SetLayerDisplay(6, chkOM14.Checked)
        gActiveCAD.SetLayerDisplay(17, chkOM15.Checked) ' X Points
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub btnBFApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBFApply.Click
        If bIsLoading = True Then Exit Sub
        ' Each checked box runs its own pass: replace the filter with that kind, activate it and
        ' select all. The kind codes are the same as in cboSFObject_SelectedIndexChanged.
        If chkBF0.Checked = True Then
            bReturnVal = gActiveCAD.SetSelectionFilter(1, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkBF1.Checked = True Then
            bReturnVal = gActiveCAD.SetSelectionFilter(8, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkBF2.Checked = True Then
            ' Kind 3 is the arc code from the Object combo.
            bReturnVal = gActiveCAD.SetSelectionFilter(3, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkBF3.Checked = True Then
            ' Kind 102 is the text code from the Object combo.
            bReturnVal = gActiveCAD.SetSelectionFilter(102, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkBF4.Checked = True Then
            bReturnVal = gActiveCAD.SetSelectionFilter(7, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkBF5.Checked = True Then
            bReturnVal = gActiveCAD.SetSelectionFilter(2, -1, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        ' One redraw after all passes, then the filter is cleared and turned off so it does not
        ' carry over.
        gActiveCAD.RedrawTool()
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub

    Private Sub btnBFReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBFReset.Click
        ' Drops the selection before unchecking the boxes, so the drawing and the boxes are both
        ' reset.
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        chkBF0.Checked = False
        chkBF1.Checked = False
        chkBF2.Checked = False
        chkBF3.Checked = False
        chkBF4.Checked = False
        chkBF5.Checked = False
    End Sub

    Private Sub btnTFApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTFApply.Click
        ' Each checked box's layer number is read from its Tag and converted implicitly to Long,
        ' so the layer for a box is set in the designer, not here.
        Dim lLayer As Long
        If bIsLoading = True Then Exit Sub
        If chkTF0.Checked = True Then
            lLayer = chkTF0.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF1.Checked = True Then
            lLayer = chkTF1.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF2.Checked = True Then
            lLayer = chkTF2.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF3.Checked = True Then
            lLayer = chkTF3.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF4.Checked = True Then
            lLayer = chkTF4.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF5.Checked = True Then
            lLayer = chkTF5.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF6.Checked = True Then
            lLayer = chkTF6.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF7.Checked = True Then
            lLayer = chkTF7.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF8.Checked = True Then
            lLayer = chkTF8.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF9.Checked = True Then
            ' This box does not use its Tag; it runs five passes, selecting layer 4 and then
            ' layers 80 to 83.
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, 4, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, 80, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, 81, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, 82, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, 83, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF10.Checked = True Then
            lLayer = chkTF10.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF11.Checked = True Then
            lLayer = chkTF11.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF12.Checked = True Then
            lLayer = chkTF12.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF13.Checked = True Then
            lLayer = chkTF13.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF14.Checked = True Then
            lLayer = chkTF14.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        If chkTF15.Checked = True Then
            lLayer = chkTF15.Tag
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
            If bReturnVal = True Then
                gActiveCAD.SetSelectionFilterActive(True)
            End If
            bReturnVal = gActiveCAD.SelectAll()
        End If
        ' After all passes, a single redraw, then the filter is cleared and turned off as in the
        ' other apply handlers.
        gActiveCAD.RedrawTool()
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub

    Private Sub btnTFReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTFReset.Click
        ' Drops the selection, then unchecks every layer box so the next Apply starts from
        ' nothing.
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        chkTF0.Checked = False
        chkTF1.Checked = False
        chkTF2.Checked = False
        chkTF3.Checked = False
        chkTF3.Checked = False
        chkTF4.Checked = False
        chkTF5.Checked = False
        chkTF6.Checked = False
        chkTF7.Checked = False
        chkTF8.Checked = False
        chkTF9.Checked = False
        chkTF10.Checked = False
        chkTF11.Checked = False
        chkTF12.Checked = False
        chkTF13.Checked = False
        chkTF14.Checked = False
        chkTF15.Checked = False
    End Sub
#End Region

End Class
