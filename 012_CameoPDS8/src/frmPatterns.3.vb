' Handles the form's ribbon buttons and the CAD control's events. Almost every tool button stores
' a numeric code in the shared glCurrUserTool and then calls TrackUndo, while the zoom buttons
' store their code in glCurrZoomTool and call ProcessZoomCommands. The CAD event handlers later
' read glCurrUserTool to decide what a selection, a finished tool or a key press means, so that
' global links a click to the events that follow it. Escape resets the tool to 0 and the space bar
' restores glPrevUserTool. The status-bar editors write width, color, style and type into Obj and
' onto the CAD control.
Imports CameoPDS8.Constants

Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

#Region "MENU STUFF"

    ''' <summary>
    ''' Unlike Open, Merge and the save and export buttons, New is not checked against gbRetailMode,
    ''' so it also runs in evaluation mode.
    ''' </summary>
    Private Sub NewMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick
        ' had to change the user tool to 2054
        glCurrUserTool = 2054

        ' TrackUndo is called only after the code is stored, so it sees the new tool; every tool
        ' handler below keeps that order.
        TrackUndo()

    End Sub

    Private Sub OpenMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick

        ' In evaluation mode only the message is shown and the CustomBox answer is not read.
        ' glCurrUserTool is left alone, so whatever tool was active stays active.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  A sample file has been provided."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else

            ' The code is set only in retail mode, the same pattern as Merge (2084), Save (2088),
            ' Save As (2080) and the 1090 and 1091 exports.
            glCurrUserTool = 2086
            TrackUndo()
        End If
    End Sub

    Private Sub MergeMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMerge.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  A sample file has been provided."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else

            ' 2084 is also in the selection handler's do-nothing list, so a selection made while
            ' this tool is active does not load object properties.
            glCurrUserTool = 2084
            TrackUndo()
        End If
    End Sub

    Private Sub SaveMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        ' Save, Save As and both export buttons all share the "Saving files has been disabled"
        ' text.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else
            glCurrUserTool = 2088
            TrackUndo()
        End If
    End Sub

    Private Sub SaveAsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAs.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else

            glCurrUserTool = 2080
            TrackUndo()
        End If
    End Sub

    Private Sub btnDXF_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDXF.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else
            ' Uses a 1xxx code, as do 1091, 1069, 1089, 1056, 1078 and 1068, rather than the 2xxx
            ' range that most tools use.
            glCurrUserTool = 1090
            TrackUndo()
        End If

    End Sub

    Private Sub btnPNG_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPNG.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, MsgBoxStyle.OkCancel)
        Else
            glCurrUserTool = 1091
            TrackUndo()
        End If
    End Sub

    Private Sub UndoMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUndo.ItemClick
        ' Undo is run through the same path as any tool: code 2163, then TrackUndo.
        glCurrUserTool = 2163
        TrackUndo()
    End Sub

    Private Sub SelectAllMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.ItemClick
        glCurrUserTool = 2210
        TrackUndo()
    End Sub

    Private Sub SelectCrossingMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectCrossing.ItemClick
        glCurrUserTool = 2212
        TrackUndo()
    End Sub

    Private Sub ColorSelectMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColorSelect.ItemClick
        glCurrUserTool = 1069
        TrackUndo()
    End Sub

    Private Sub ChangeColorMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChange.ItemClick
        ' 2032 is also handled in the selection handler, where a selection calls TrackUndo again,
        ' and in Escape, which disposes frmDockerOB for it.
        glCurrUserTool = 2032
        TrackUndo()
    End Sub
    Private Sub btnCHQuick_ItemClick(sender As Object, e As EventArgs) Handles btnCHQuick.ItemClick
        glCurrUserTool = 1089
        TrackUndo()
    End Sub
    Private Sub LineMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLine.ItemClick
        ' The drawing tools from here on differ only in the code they store. None of them is in
        ' the ToolComplete skip list, so their completions reach CADToolComplete.
        glCurrUserTool = 2120
        TrackUndo()
    End Sub

    Private Sub ArcMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArc.ItemClick
        glCurrUserTool = 2004
        TrackUndo()
    End Sub

    Private Sub CircleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCircle.ItemClick
        glCurrUserTool = 2033
        TrackUndo()
    End Sub

    Private Sub ContinuousCurve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinuousCurve.ItemClick
        glCurrUserTool = 2031
        TrackUndo()
    End Sub

    Private Sub Point_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint.ItemClick
        glCurrUserTool = 2181
        TrackUndo()
    End Sub

    Private Sub RectangleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRectangle.ItemClick
        glCurrUserTool = 2192
        TrackUndo()
    End Sub

    Private Sub TextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnText.ItemClick
        ' 2241 is in Escape's abort list, so pressing Escape while placing text calls
        ' AbortOperation and saves 2241 for the space bar.
        glCurrUserTool = 2241
        TrackUndo()
    End Sub

    Private Sub ContinuousLineMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContLine.ItemClick
        glCurrUserTool = 2040
        TrackUndo()
    End Sub

    Private Sub CurveMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCurve.ItemClick
        glCurrUserTool = 2039
        TrackUndo()
    End Sub
    Private Sub SpecificationMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpec.ItemClick
        ' 2218 is in none of the event handlers' case lists, so its completion goes straight to
        ' CADToolComplete.
        glCurrUserTool = 2218
        TrackUndo()
    End Sub

    Private Sub AlignMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlign.ItemClick
        glCurrUserTool = 2001
        TrackUndo()
    End Sub

    Private Sub CopyMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.ItemClick
        glCurrUserTool = 2035
        TrackUndo()
    End Sub

    Private Sub FlipHMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFlipH.ItemClick
        glCurrUserTool = 2083
        TrackUndo()
    End Sub

    Private Sub FlipVMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFlipV.ItemClick
        glCurrUserTool = 2089
        TrackUndo()
    End Sub

    Private Sub IntersectMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntersect.ItemClick
        glCurrUserTool = 2110
        TrackUndo()
    End Sub

    Private Sub LocateMidPointMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocateMid.ItemClick
        glCurrUserTool = 2124
        TrackUndo()
    End Sub

    Private Sub LocatePointsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocatePt.ItemClick
        ' 2121 triggers TrackUndo on selection, is aborted by Escape and is skipped by
        ' ToolComplete.
        glCurrUserTool = 2121
        TrackUndo()
    End Sub

    Private Sub MirrorMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMirror.ItemClick
        glCurrUserTool = 2133
        TrackUndo()
    End Sub

    Private Sub MovePointMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMovePoint.ItemClick
        glCurrUserTool = 2135
        TrackUndo()
    End Sub

    Private Sub OffsetMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOffset.ItemClick
        ' In ToolComplete, while 2160 is current the incoming id is overwritten with 2160 before
        ' CADToolComplete is called.
        glCurrUserTool = 2160
        TrackUndo()
    End Sub

    Private Sub RotateMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRotate.ItemClick
        glCurrUserTool = 2194
        TrackUndo()
    End Sub

    Private Sub RotateAngleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRotateAngle.ItemClick
        ' 2190 and 2198 are in the ToolComplete skip list, so their completion does not call
        ' CADToolComplete, but 2194 is not in it.
        glCurrUserTool = 2190
        TrackUndo()
    End Sub

    Private Sub RotateUnitsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRotateUnits.ItemClick
        glCurrUserTool = 2198
        TrackUndo()
    End Sub

    Private Sub ScaleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScale.ItemClick
        ' 2229 and 2230 are in the ToolComplete skip list. 2230 also calls TrackUndo on selection.
        glCurrUserTool = 2229
        TrackUndo()
    End Sub

    Private Sub ScissorsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScissors.ItemClick
        glCurrUserTool = 2020
        TrackUndo()
    End Sub

    Private Sub SegmentMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSegment.ItemClick
        glCurrUserTool = 2215
        TrackUndo()
    End Sub

    Private Sub SquareLineMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSquareLine.ItemClick
        glCurrUserTool = 2230
        TrackUndo()
    End Sub

    Private Sub DartTransferMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDartTransfer.ItemClick
        ' The dart, slash and pleat tools (2053, 2223, 2226, 2240, 2243), along with 2131 below,
        ' are all in Escape's abort list and the ToolComplete skip list.
        glCurrUserTool = 2053
        TrackUndo()
    End Sub

    Private Sub SlashSpreadMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSlashSpread.ItemClick
        glCurrUserTool = 2223
        TrackUndo()
    End Sub

    Private Sub SlashPivotMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSlashPivot.ItemClick
        glCurrUserTool = 2226
        TrackUndo()
    End Sub

    Private Sub TrueDartMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTrueDart.ItemClick
        glCurrUserTool = 2240
        TrackUndo()
    End Sub

    Private Sub TruePleatsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTruePleat.ItemClick
        glCurrUserTool = 2243
        TrackUndo()
    End Sub

    Private Sub MoveDartPointMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveDart.ItemClick
        glCurrUserTool = 2131
        TrackUndo()
    End Sub

    Private Sub PlaceSymbolMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlaceSymbol.ItemClick
        ' 2182 closes frmDockerOB on Escape and is skipped in ToolComplete.
        glCurrUserTool = 2182
        TrackUndo()
    End Sub

    Private Sub NotchesMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotches.ItemClick
        ' 2150 is the one code found in both of Escape's lists as well as the ToolComplete skip
        ' list: Escape disposes frmDockerOB for it and also aborts it.
        glCurrUserTool = 2150
        TrackUndo()
    End Sub

    Private Sub ZoomAllMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomAll.ItemClick
        ' The zoom buttons write glCurrZoomTool, not glCurrUserTool, so the active drawing tool is
        ' still set after a zoom. These codes are 2270 to 2274 and 2277, the same set that
        ' CAD1_NewCommand routes to ProcessZoomCommands.
        glCurrZoomTool = 2270
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomWindowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = 2273
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomInMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomIn.ItemClick
        glCurrZoomTool = 2271
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomOutMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomOut.ItemClick
        glCurrZoomTool = 2272
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomPreviousMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomPrevious.ItemClick
        glCurrZoomTool = 2274
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomSelectedMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomSelected.ItemClick
        glCurrZoomTool = 2277
        ProcessZoomCommands()
    End Sub

    Private Sub MeasureDistanceMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMeasure.ItemClick
        ' 2136 closes frmDockerMS on Escape, is aborted there and is skipped by ToolComplete. Its
        ' results come in through CAD1_MeasureDistanceSegmentLength.
        glCurrUserTool = 2136
        TrackUndo()
    End Sub

    Private Sub MeasureAngleMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMeasureAngle.ItemClick
        ' 2130 closes frmDockerMS on Escape and is skipped by ToolComplete. The angle itself
        ' arrives through CAD1_MeasureAngleToolComplete.
        glCurrUserTool = 2130
        TrackUndo()
    End Sub

    Private Sub TapeMeasureMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTapeMeasure.ItemClick
        ' 2242 is not in Escape's frmDockerMS list, so Escape handles it with the general
        ' frmDocker branch.
        glCurrUserTool = 2242
        TrackUndo()

    End Sub

    Private Sub ConstPointsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConstPt.ItemClick
        glCurrUserTool = 2034
        TrackUndo()
    End Sub

    Private Sub DecimalMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDecimalChart.ItemClick
        ' 2050 is in Escape's frmDockerMS list.
        glCurrUserTool = 2050
        TrackUndo()
    End Sub

    Private Sub GroupMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGroup.ItemClick
        glCurrUserTool = 2100
        TrackUndo()
    End Sub

    Private Sub UngroupMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUngroup.ItemClick
        glCurrUserTool = 2101
        TrackUndo()
    End Sub

    Private Sub btnNameGroup_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNameGroup.ItemClick
        ' 1056 closes frmDockerOB on Escape and is skipped by ToolComplete.
        glCurrUserTool = 1056
        TrackUndo()
    End Sub

    Private Sub ContentsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        ' Show the Help form.
        frmHelp.Show()
    End Sub

    ' Code added for the object info toolbar button.
    Private Sub ObjectInfoMenu(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnObjectInfo.ItemClick
        ' Object info goes through ProcessCommands instead of TrackUndo. Because 2161 is in the
        ' selection handler's do-nothing list, selecting objects while it is active does not call
        ' GetSelectedObjectProperties.
        glCurrUserTool = 2161
        ProcessCommands()
    End Sub
    Private Sub btnResetObjects_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetObjects.ItemClick
        glCurrUserTool = 1078
        TrackUndo()
    End Sub

#End Region

    '****************************************************************************
    '                    CAD ENGINE EVENTS
    '****************************************************************************

    Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent
        ' Each CAD event handler that catches errors logs them through GeneralErrorNoDialog with
        ' its own method name and shows no dialog.
        Try
            ' The active tool is copied to glPrevUserTool on every selection, so the space bar can
            ' later rerun it.
            glPrevUserTool = glCurrUserTool
            gbSelectFlag = True

            ' Tools that act on a selection (2032, 2121, 2124, 2035, 2215, 2230) are advanced by
            ' calling TrackUndo again. The three listed in the empty case are ignored, and any
            ' other tool, including 0 with no tool active, loads the selection's properties.
            Select Case glCurrUserTool

                Case 2032 'Change Color Tool
                    TrackUndo()

                Case 2121, 2124
                    TrackUndo()

                Case 2035
                    TrackUndo()

                Case 2215, 2230
                    TrackUndo()

                ' Empty on purpose: for 2084, 2086 and 2161 a selection changes nothing apart from
                ' the two assignments above.
                Case 2084, 2086, 2161

                Case Else

                    ' get the selected objects properties and insert them into the record
                    ' buffer then display them on the Object Properties Docker. This code
                    ' will push selected items into the Object Info. docker.
                    GetSelectedObjectProperties()

            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try


    End Sub

    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey

        ' With nothing selected the key is ignored and the current tool is left unchanged.
        If CAD1.IsAnythingSelected = True Then
            ' Since 2070 was just assigned, the greater-than-zero test that follows is always
            ' true.
            glCurrUserTool = 2070
            If glCurrUserTool > 0 Then TrackUndo()
        End If

    End Sub

    ''' <summary>
    ''' The distance is scaled by dUnits and rounded to RoundUnits decimals. For example, d =
    ''' 3.14159 with dUnits 1 and RoundUnits 2 gives gdDimLength 3.14.
    ''' </summary>
    Private Sub CAD1_DimDistInput(ByVal d As Double) Handles CAD1.DimDistInput
        ' A distance was entered at the command line.  This value is already converted
        ' to the current drawing distance units.
        gdDimLength = Math.Round(d * udtGlobal.dUnits, udtGlobal.RoundUnits)
        ' The docker is shown only after gdDimLength is set, so it has the new length to read.
        ShowDocker()
    End Sub

    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
        ' Escape first closes whichever docker the current tool uses, then clears the tool, and
        ' finally resets the CAD control.
        Try
            ' If escape is pressed during a burst do not show the CAD drawings properties docker form.
            gbShowDocker = False

            'Clear the command line.
            gsCmdLine = String.Empty
            ' Also use the label control to display the data.
            lblCmd.Text = String.Empty

            'Code added for object info docker.
            Select Case glCurrUserTool
                ' Tools whose properties appear on frmDockerOB. The window's position is stored in
                ' udtFormSettings and saved with UpdateSettings before the form is disposed,
                ' because the location can't be read after Dispose.
                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4004
                    ' Get rid of the docker.
                    If frmDockerOB.Visible Then
                        udtFormSettings.formDockerPt = frmDockerOB.Location
                        Call UpdateSettings()
                        frmDockerOB.Dispose()
                    End If

                ' Measurement tools use frmDockerMS, which shares the same saved position field,
                ' formDockerPt.
                Case 2050, 2130, 2136, 2138, 2260
                    If frmDockerMS.Visible Then
                        udtFormSettings.formDockerPt = frmDockerMS.Location
                        Call UpdateSettings()
                        frmDockerMS.Dispose()
                    End If

                    Exit Select
                Case Else

                    ' Every other tool, including 0, closes the general frmDocker if it is
                    ' visible.
                    If frmDocker.Visible Then
                        udtFormSettings.formDockerPt = frmDocker.Location
                        Call UpdateSettings()
                        frmDocker.Dispose()
                    End If
            End Select

            Select Case glCurrUserTool
                ' Only these tools are aborted in the CAD control and recorded in glPrevUserTool,
                ' so pressing the space bar after Escape restarts them. For any other tool
                ' glPrevUserTool keeps its earlier value, which may have been set by the last
                ' selection.
                Case 2053, 2082, 2121, 2131, 2136, 2150, 2223, 2226, 2240, 2241, 2243
                    gActiveCAD.AbortOperation()

                    ' Save the current tool as the previous tool.
                    glPrevUserTool = glCurrUserTool
                    ' Assigning Nothing to the numeric global stores 0, which
                    ' CAD1_UserToolLButtonDown reads as "no tool", so later clicks are not passed
                    ' on.
                    glCurrUserTool = Nothing
                Case Else
                    glCurrUserTool = Nothing
            End Select

            ' The command is cleared and the tool aborted, then the drawing is redrawn, all
            ' objects are deselected, and it is redrawn again so the removed selection is no
            ' longer shown.
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()

            'Rebuild the current drawing
            gActiveCAD.RedrawTool()

            'De-select all drawing objects.
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub CAD1_MeasureDistanceSegmentLength(ByVal dist As Double) Handles CAD1.MeasureDistanceSegmentLength
        Try
            ' A total label of "00.00" means the measurement docker was reset, so the running
            ' total starts again from 0.
            If frmDockerMS.lblMSDist1.Text = "00.00" Then TotalDist = 0

            lblCmd.Text = My.Resources.str816
            ' Call the update function to display the point on the screen
            ' and in the command line.
            dist = dist * udtGlobal.dUnits
            ' The segment is scaled and then rounded. For example, with dUnits 1 and RoundUnits 2
            ' a segment of 1.234 becomes 1.23, and a previous total of 2.5 becomes 3.73.
            dist = Math.Round(dist, udtGlobal.RoundUnits)

            ' Added the distance to the total distance.
            TotalDist = TotalDist + dist
            'Use Math.round to identify the precision of the total distance.

            TotalDist = Math.Round(TotalDist, udtGlobal.RoundUnits)
            ' The rounded total is also stored in gdPasteLength, so later code can reuse the last
            ' measurement.
            gdPasteLength = TotalDist

            ' Display the maesurements in the docker.
            frmDockerMS.lblMSDist0.Text = dist.ToString + " " + udtGlobal.sUnits
            ' lblMSDist1 always holds the running total followed by the unit text. That is the
            ' label checked above, so its reset value controls when the total restarts.
            frmDockerMS.lblMSDist1.Text = TotalDist.ToString + " " + udtGlobal.sUnits
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub CAD1_MeasureAngleToolComplete(ByVal dAngle As Double) Handles CAD1.MeasureAngleToolComplete
        ' The CAD control reports the angle in radians. It is converted to degrees, formatted to
        ' two decimals and parsed back, so 45.678 becomes 45.68 before being stored in
        ' gdPasteLength and shown.
        Try
            ' The measure angle tool has stopped so convert to degrees.
            dAngle = gActiveCAD.ToDegrees(dAngle)

            ' Format the angle so that 2 decimal places are shown.
            dAngle = CDbl(Format(dAngle, "##0.00"))

            ' Put the angle in to the global variable.
            gdPasteLength = dAngle

            ' Display the data in the docker.
            frmDockerMS.lblMSDist4.Text = CStr(dAngle) & " deg"
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub CAD1_ToolMeasureXYComplete(ByVal x As Double, ByVal y As Double) Handles CAD1.ToolMeasureXYComplete
        Try
            ' The measure XY tool has stopped. Get the XY point.
            x = Math.Round(x, udtGlobal.RoundUnits)
            y = Math.Round(y, udtGlobal.RoundUnits)

            ' Display the data in the docker.
            frmDockerMS.lblMSDist2.Text = x.ToString
            frmDockerMS.lblMSDist3.Text = y.ToString
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' When iUnits is 1, the typed distance is divided by 2.54 before the point is placed. For
    ''' example, 25.4 becomes 10.
    ''' </summary>
    Private Sub CAD1_DirectDistance(ByVal d As Double) Handles CAD1.DirectDistance
        ' If the unit of measurement is the default code, convert the value.
        If udtGlobal.iUnits = 1 Then d = d / 2.54
        ' Set a point based on the distance and last point.
        CAD1.SetDirectDistancePoint(d)

    End Sub

    ''' <summary>
    ''' The new command line replaces the label only when it is non-empty, so an empty line leaves
    ''' the old prompt visible.
    ''' </summary>
    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        'Get the command line info from the CAD control.
        gsCmdLine = gActiveCAD.GetCommandLine()

        ' If the command line has changed set a flag telling the MouseMove function to ignore the next move or mouse down.
        If gsCmdLine <> lblCmd.Text Then gActiveCAD.SetIgnoreNextMouseMessage(1)

        ' Display the new command line.
        If gsCmdLine <> String.Empty Then lblCmd.Text = gsCmdLine.ToUpper

    End Sub

    ''' <summary>
    ''' Any edit in the CAD control sets the changed flag. This handler never clears it.
    ''' </summary>
    Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified
        gbDrawingHasChanged = True
    End Sub

    Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar

        ' Reruns the last recorded tool. A value of 0 (nothing recorded) is not passed to
        ' TrackUndo.
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then TrackUndo()

    End Sub

    ''' <summary>
    ''' Decides whether a completion reported by the CAD control reaches CADToolComplete. The
    ''' skipped tools handle completion through their own events or handlers, and the tool that was
    ''' running stays in glCurrUserTool.
    ''' </summary>
    Private Sub CAD1_ToolComplete(ByVal id As Integer) Handles CAD1.ToolComplete

        ' Sometimes, the tool is interrupted before the object is actually closed (via a menu click for instance),
        ' Therefore a tool needs to have been completed but not closed in order to retain changes.

        If id = 2139 Then glCurrUserTool = 2139
        ' A completion id of 2139 or 2111 becomes the current tool, so the select below calls
        ' TrackUndo for it whatever tool was active before.
        If id = 2111 Then glCurrUserTool = 2111

        ' The move point tool will return the wrong id.
        If glCurrUserTool = 2160 Then id = 2160

        ' Each listed tool returns without calling CADToolComplete, including 2219, which no
        ' button in this file sets. Everything else, including 0, reaches the call at the end.
        Select Case glCurrUserTool
            Case 1056
                Exit Sub
            Case 2053, 2082
                Exit Sub
            Case 2121
                Exit Sub
            ' 2136 To 2138 covers 2137 as well as the two measurement codes.
            Case 2130, 2131, 2136 To 2138
                Exit Sub
            Case 2150
                Exit Sub
            ' Only these two codes call TrackUndo on completion.
            Case 2111, 2139
                TrackUndo()
                Exit Sub
            Case 2182
                Exit Sub
            Case 2190, 2195, 2198
                Exit Sub
            Case 2223, 2226, 2219
                Exit Sub
            Case 2229, 2230
                Exit Sub
            Case 2240, 2243
                Exit Sub

        End Select

        ' For example, if a line tool (2120) finishes, none of the cases match, so its id is
        ' passed here.
        CADToolComplete(id)

    End Sub

    ''' <summary>
    ''' glCurrUserTool is 0 after Escape, so clicks made then are not passed to CADMouseDown.
    ''' </summary>
    Private Sub CAD1_UserToolLButtonDown(ByVal x As Double, ByVal y As Double) Handles CAD1.UserToolLButtonDown
        ' If user tool call the mouse down function which will recognize the current tool was a starting point of the
        ' multi-point object is complete.

        'Don't pass a mouse click if no tool is active.
        If glCurrUserTool <> 0 Then CADMouseDown(x, y)
    End Sub

    Private Sub CAD1_XY(ByVal x As Double, ByVal y As Double) Handles CAD1.XY
        ' User input dist at the command line.  The Pass them to the CAD control.
        Select Case udtGlobal.iUnits
            ' Only iUnits 1 converts. For example, with dUnits 2 a typed x of 10 is sent as 5.
            ' Other unit settings pass x and y through unchanged.
            Case 1
                ' Standard units so convert to Inches
                x = x / udtGlobal.dUnits
                y = y / udtGlobal.dUnits
        End Select

        'This sub is called when the user inputs a dist in the command line.
        'We send the finished XY point to the CAD engine via this sub.
        CAD1.SetXYPoint(x, y)

    End Sub

    ''' <summary>
    ''' The handling is left entirely to CADNewMessage.
    ''' </summary>
    Private Sub CAD1_NewMessage() Handles CAD1.NewMessage
        'The CAD control sends a message due to a problem currently
        'only used when user tries to down below the last click point
        'if unit tool.
        CADNewMessage()

    End Sub

    ''' <summary>
    ''' Commands started from the CAD control itself follow the same paths as the ribbon buttons.
    ''' </summary>
    Private Sub CAD1_NewCommand(ByVal id As Integer) Handles CAD1.NewCommand
        'If a zoom command is pressed update the drawing immediately.
        Select Case id
            ' Only 2270 to 2274 and 2277 count as zoom commands, so 2275 and 2276 fall through and
            ' become user tools.
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()
                Exit Sub
        End Select
        ' Any other id becomes the current tool, just as a button click would set it.
        glCurrUserTool = id
        TrackUndo()

        Exit Sub

    End Sub

    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey


        ' In direct-distance mode the label text is converted with CDbl and handled as a typed
        ' distance. Otherwise the CAD control processes Enter itself.
        Try
            'Set the text for the measure distance if the text box is in use.
            ' A keypad entry (in the label) is a distance, handed on as one typed in the drawing.
            If bDirectDistanceEntry Then CAD1_DirectDistance(CDbl(lblCmd.Text)) Else CAD1.ProcessEnterKey()
            ' Also use the label control to display the data.
            lblCmd.Text = String.Empty
            ' If CDbl cannot convert the label, the error is logged and these lines are skipped,
            ' so the label, bCmdLineCleared and bDirectDistanceEntry stay as they were.
            bCmdLineCleared = True
            ' If it was a direct distance entry the the flag is reset here.
            bDirectDistanceEntry = False
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Private Sub CopyRadialMenu_Click(sender As Object, e As EventArgs) Handles btnCopyRadial.ItemClick
        glCurrUserTool = 2041
        TrackUndo()
    End Sub

    Private Sub ObjectPropertiesMenu_Click(sender As Object, e As EventArgs) Handles btnObjectSettings.ItemClick
        ' Shows the docker straight away instead of calling TrackUndo. 2164 is in Escape's
        ' frmDockerOB list, so Escape closes that docker.
        glCurrUserTool = 2164
        ShowDocker()
    End Sub

    Private Sub sbcboWidth_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboWidth.EditValueChanged
        ' Each status-bar editor does nothing while bIsLoading or gbMatchObject is set, so values
        ' filled in by code are not applied to the drawing.
        If Not bIsLoading Then
            If Not gbMatchObject Then
                Obj.Width = sbcboWidth.EditValue
                ' The CAD control is given one more than the stored width. For example, a width of
                ' 2 is set as 3.
                gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            End If
        End If
    End Sub

    Private Sub sbColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles sbColorEdit.EditValueChanged
        If Not bIsLoading Then
            If Not gbMatchObject Then
                Obj.Color = sbColorEdit.EditValue
                ' Color equality also compares the color's named state, so the RGB test catches a
                ' white that was not created as Color.White. Alpha is not checked.
                If Obj.Color = Color.White Or (Obj.Color.R = 255 And Obj.Color.G = 255 And Obj.Color.B = 255) Then
                    ' Whatever the user answers, the color is replaced with black.
                    iResponse = CustomBox("Please choose a color other than white.", MsgBoxStyle.OkCancel)
                    Obj.Color = Color.Black
                    sbColorEdit.EditValue = Color.Black
                End If
                ' The color is applied to the CAD control after any replacement, so white never
                ' reaches it.
                CAD1.SetColor(-1, Obj.Color)
            End If
        End If
    End Sub

    Private Sub sbcboStyle_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboStyle.EditValueChanged
        If Not bIsLoading Then
            If Not gbMatchObject Then
                ' The combo's position is used as an index into LineStyleArray, which depends on
                ' the two lists being in the same order.
                Dim i As Integer = ricboStyle.Items.IndexOf(sbcboStyle.EditValue)
                Obj.Style = LineStyleArray(i)
                CAD1.SetLineType(-1, Obj.Style)
            End If
        End If
    End Sub

    Private Sub sbcboType_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboType.EditValueChanged
        If Not bIsLoading Then
            If Not gbMatchObject Then
                ' The type is turned into a layer first. The editors are then refilled from Obj,
                ' and the layer, color, style and width (plus one) are sent to the CAD control in
                ' that order.
                Obj.Type = GetLayerFromTypeCombo(sbcboType.EditValue)
                ' Assigning EditValue here can raise the other editors' EditValueChanged handlers
                ' above while this one is still running.
                sbColorEdit.EditValue = Obj.Color
                sbcboStyle.EditValue = ricboStyle.Items.Item(GetLineStyle())
                sbcboWidth.EditValue = Obj.Width
                CAD1.SetLayer(-1, Obj.Type)
                CAD1.SetColor(-1, Obj.Color)
                CAD1.SetLineType(-1, Obj.Style)
                CAD1.SetLineWidth(-1, Obj.Width + 1)
            End If
        End If
    End Sub

    Private Sub btnOpenFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenFolder.ItemClick

        ' Opens Windows Explorer at gsSystemPath.
        Process.Start("explorer.exe", gsSystemPath)

    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' Print and reprint follow the usual pattern: store the code, then call TrackUndo.
        glCurrUserTool = 2087
        TrackUndo()
    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReprint.ItemClick
        ' reprint last
        glCurrUserTool = 1068
        TrackUndo()
    End Sub

    Private Sub btnCut_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCut.ItemClick
        ' cut object
        glCurrUserTool = 2091
        TrackUndo()

    End Sub

    Private Sub btnSelectAdjoining_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectAdjoining.ItemClick
        ' select adjoining
        glCurrUserTool = 2217
        TrackUndo()
    End Sub

    Private Sub btnSelectionFilter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectionFilter.ItemClick
        ' select filter
        glCurrUserTool = 2214
        ' 2214 and 4004 close frmDockerOB on Escape. 4000 is not in that list, so it closes
        ' frmDocker.
        TrackUndo()
    End Sub

    Private Sub btnObjectFilter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBFTool.ItemClick
        ' object filter
        glCurrUserTool = 4004
        TrackUndo()
    End Sub

    Private Sub btnTypeFilter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTFTool.ItemClick
        ' type filter
        glCurrUserTool = 4000
        TrackUndo()
    End Sub

    Private Sub btnStretch_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStretch.ItemClick
        ' stretch
        glCurrUserTool = 2224
        TrackUndo()
    End Sub

    Private Sub btnFoldOut_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFoldOut.ItemClick
        ' fold out
        glCurrUserTool = 2082
        ' 2082 is in Escape's abort list and the ToolComplete skip list, but has no frmDockerOB or
        ' frmDockerMS case.
        TrackUndo()
    End Sub

End Class
