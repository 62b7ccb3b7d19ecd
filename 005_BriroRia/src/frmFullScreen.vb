Imports BriroRia.modLIBGlobals

Public Class frmFullScreen

    Dim gsCmdLine As String
    Dim bMeasureFlag As Boolean = True
    Dim bReturnVal As Boolean
    Dim sMsg As String
    Dim iResponse As Integer 'Temp
    Dim bIsLoading As Boolean
    Dim TotalDist As Double
    Dim bDirectDistanceEntry As Boolean
    Dim bCmdLineCleared As Boolean = True

    Private Sub frmFullScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' bIsLoading stays True for the whole load; Finally clears it and resets both cursors
            ' even after an error.
            bIsLoading = True

            'Sets style to current skin
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Set the help system
            gsHelpFlag = Me.Name

            'Set the text height to global text height
            CADTorso.SetTextHeight(-1, udtText.TextHeight)
            CADCollar.SetTextHeight(-1, udtText.TextHeight)
            CADSleeve.SetTextHeight(-1, udtText.TextHeight)
            CADLower.SetTextHeight(-1, udtText.TextHeight)
            CADPocket.SetTextHeight(-1, udtText.TextHeight)
            CADFacing.SetTextHeight(-1, udtText.TextHeight)
            CADAll.SetTextHeight(-1, udtText.TextHeight)

            ' These file flags are cleared before CreatePatternFiles and OpenStyle run.
            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False

            gbFullScreenFlag = True

            ' The component flag is saved here and restored by Done.
            giTempComponentFlag = giComponentFlag

            'Load the All Arrays
            LoadFullScreenArrays()

            CreatePatternFiles()
            OpenStyle()

            ' The order matters. Interception and no-preview are set before anything is selected.
            ' Explode runs only when SelectAll reports success, and unused symbols and erased
            ' objects are purged before the view is zoomed.
            CADAll.InterceptCommand(True) 'Intercept the command
            CADAll.SetPreviewMode(False) 'DO NOT use the preview mode for this control
            bReturnVal = CADAll.SelectAll()
            If bReturnVal = True Then
                CADAll.ExplodeTool()
            End If
            CADAll.UnloadUnusedSymbolDefinitions()
            CADAll.PurgeErased()
            CADAll.DelayZoomAllTool(100)
            gActiveCAD.Focus()

            ' Mirror is shown only outside release mode.
            If gbReleaseMode = False Then
                btnMirror.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProc, ex)

        Finally
            bIsLoading = False
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Every resize schedules a new zoom-all so the whole drawing stays in view.
    ''' </summary>
    Private Sub frmFullScreen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        CADAll.DelayZoomAllTool(10)

    End Sub


    Private Sub GetSelectedLengths()

        Dim lObjID As Long = -1
        Dim lKind, lCount, lCount2 As Long
        Dim dCircLength, dLinLength, dArcLength, dAngle As Double
        Dim dTotalLen As Double
        Dim sText, sLayer As String
        Dim lIndex As Long

        'Initialize the total length
        dTotalLen = 0

        'Get the total number of entities
        lCount = CADAll.GetSelectionCount()

        'Get the first selected object
        CADAll.FirstSelected(lObjID)

        'Loop through the number of selected objects
        For lCount2 = 0 To lCount - 1

            'Get the type of object
            lKind = CADAll.GetKind(lObjID)

            'Check if it is a line object
            If lKind = 1 Then 'Line Object

                ' Each branch zeroes the other two lengths so a value from an earlier object
                ' cannot leak into the sum below, since case 1 also adds dArcLength.
                CADAll.EntityLength(lObjID, dLinLength)
                dArcLength = 0 : dCircLength = 0

            ElseIf lKind = 8 Then 'Arc Object

                CADAll.EntityLength(lObjID, dArcLength)
                dLinLength = 0 : dCircLength = 0

            ElseIf lKind = 3 Then 'Circle

                CADAll.EntityLength(lObjID, dCircLength)
                dLinLength = 0 : dArcLength = 0

            End If

            'Add the length of the current entity to the total length
            Select Case lKind

                ' Kinds other than 1, 8 and 3 add nothing to the total, but they are still counted
                ' in the loop and still move to the next selection.
                Case 1 'line
                    dTotalLen = dTotalLen + dLinLength + dArcLength
                Case 8 'arc
                    dTotalLen = dTotalLen + dLinLength + dArcLength
                Case 3 'circle
                    dTotalLen = dTotalLen + dCircLength

            End Select

            'Get the current gLayer of the object
            lIndex = CADAll.GetLayerIndex(lObjID)

            'Get the next selected object
            CADAll.NextSelected(lObjID)

        Next lCount2

        ' In non-release mode the total is shown in inches, with a centimetre figure added when
        ' iUnits is 1. In release mode only the value scaled by dUnits is shown. For example, 10
        ' in with dUnits of 2.54 shows as 25.4.
        If gbReleaseMode = False Then

            'Convert Length to inches and unit system
            sText = RoundNum(dTotalLen).ToString & " in"

            'Add centimeters if necessary
            If udtGlobal.iUnits = 1 Then
                sText = sText & " " & RoundNum(dTotalLen * udtGlobal.dUnits).ToString & " cm"

            End If

        Else

            'Convert Length to system units
            sText = RoundNum(dTotalLen * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr

        End If

        'Build the command line string
        sText = "Length of selected objects: " & sText

        'Check if using layer text
        If gbReleaseMode = False Then sText = sText & "    Layer: " & lIndex

        'Set lCmd with string of text
        lblCmd.Text = sText

    End Sub


    Friend Sub CADAll_DirectDistance(ByVal d As Double) Handles CADAll.DirectDistance

        ' Typed distances are in centimetres when iUnits is 1 and are turned back into inches for
        ' the engine, so 25.4 becomes 10.
        If udtGlobal.iUnits = 1 Then d = d / 2.54

        CADAll.SetDirectDistancePoint(d)

    End Sub


    Private Sub CADAll_MeasureDistanceSegmentLength(ByVal dist As Double) Handles CADAll.MeasureDistanceSegmentLength

        ' The parameter is overwritten with the rounded unit value. The total is therefore a sum
        ' of rounded segments, and it resets only when MS starts.
        dist = RoundNum(dist * udtGlobal.dUnits)
        TotalDist = RoundNum(TotalDist + dist)

        ' A unit setting other than Si or Met leaves the label unchanged.
        Select Case udtGlobal.iUnits

            Case Units.Si

                lblCmd.Text = "Segment: " & dist & " in" & _
                " / Total Distance: " & TotalDist & " in"

            Case Units.Met

                lblCmd.Text = "Segment: " & dist & " cm" & _
                " / Total Distance: " & TotalDist & " cm"

        End Select

    End Sub


    Private Sub CADAll_NewCommandLine() Handles CADAll.NewCommandLine

        gsCmdLine = gActiveCAD.GetCommandLine

        'Prevents removing rubber band line when pressing ENTER
        If Not gsCmdLine = lblCmd.Text Then gActiveCAD.SetIgnoreNextMouseMessage(1)

        ' An empty command line keeps the label's current text.
        If Not gsCmdLine = String.Empty Then
            lblCmd.Text = gsCmdLine.ToUpper
        End If

    End Sub


    Private Sub CADAll_OnDeleteKey() Handles CADAll.DeleteKey, tbErase.ItemClick

        ' Delete and DEL do nothing when nothing is selected.
        If CADAll.IsAnythingSelected() Then

            'Set command to erase
            glCurrUserTool = Commands.tbErase

            'Process command (erase)
            ProcessCommands()

        End If

    End Sub


    Private Sub CADAll_OnEscapeKey() Handles CADAll.EscapeKey, tbEsc.ItemClick

        'Clear the Command line
        CADAll.ClearCommand()

        'Stops the active tool that is calling CAD control function
        CADAll.AbortTool()

        'Forces a refresh
        CADAll.RedrawTool()

        'Reset the status label
        lblCmd.Text = String.Empty

    End Sub


    Private Sub CADAll_OnMeasureAngleToolComplete(ByVal dAngleValue As Double) Handles CADAll.MeasureAngleToolComplete

        dAngleValue = CADAll.ToDegrees(dAngleValue)

        ' The engine's angle is converted to degrees before rounding.
        lblCmd.Text = "Angle: " & RoundNum(dAngleValue) & " deg."

    End Sub


    Private Sub CADAll_NewCommand(ByVal CommandID As Integer) Handles CADAll.NewCommand

        glCurrUserTool = CommandID

        ProcessCommands()

    End Sub


    Private Sub CADAll_OnSelectObject() Handles CADAll.SelectObjectEvent

        GetSelectedLengths()

    End Sub


    Private Sub CADAll_OnSpaceBar() Handles CADAll.SpaceBar, tbSpace.ItemClick

        ' Space repeats the previous tool; a value of 0 or less does nothing.
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then ProcessCommands()

    End Sub


    Private Sub CADAll_OnToolComplete(ByVal cmdID As Integer) Handles CADAll.ToolComplete

        ' Any completed tool sets the flag back to True, whatever its command.
        If Not bMeasureFlag Then bMeasureFlag = True

        ' Measure Angle is excluded so its result stays on the label. The tool resets only when
        ' the completed command is the current one.
        If cmdID = glCurrUserTool And Not cmdID = Commands.tbMA Then

            lblCmd.Text = String.Empty

            gActiveCAD.RedrawTool() 'Forces a refresh

            glCurrUserTool = 0 'Set the global user tool to 0

        End If

    End Sub


    Private Sub CADAll_EnterKey() Handles CADAll.EnterKey, tbEnter.ItemClick

        If bDirectDistanceEntry Then

            If Not lblCmd.Text = String.Empty Then
                Dim d As Double = CDbl(lblCmd.Text)
                ' This goes through CADAll_DirectDistance so the centimetre conversion still
                ' applies.
                CADAll_DirectDistance(d)
            End If

        End If

        ' Enter goes to the engine only after any direct-distance point is set, and then the entry
        ' state is cleared.
        CADAll.ProcessEnterKey()
        lblCmd.Text = String.Empty
        bCmdLineCleared = True
        bDirectDistanceEntry = False

    End Sub


    Private Sub CADAll_UserToolLButtonDown(ByVal x As Double, ByVal y As Double) Handles CADAll.UserToolLButtonDown

        ' Mouse clicks are ignored while no user tool is active.
        If Not glCurrUserTool = 0 Then CADMouseDown(x, y)

    End Sub


    Private Sub btnLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLI.ItemClick

        'Set the user tool equal to the draw line command number
        glCurrUserTool = Commands.tbLI
        bMeasureFlag = False

        'Process the Commands
        ProcessCommands()

    End Sub


    Private Sub btnArc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAR.ItemClick

        'Set the currently selected user tool
        glCurrUserTool = Commands.tbAR
        bMeasureFlag = False

        'Process the Commands
        ProcessCommands()

    End Sub


    Private Sub btnAlign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAL.ItemClick

        glCurrUserTool = Commands.tbAL
        bMeasureFlag = False

        ProcessCommands()

    End Sub

    Private Sub btnIntersect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbIN.ItemClick

        glCurrUserTool = Commands.tbIN
        bMeasureFlag = False

        'Process the Commands
        ProcessCommands()

    End Sub


    Private Sub btnFlipH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFH.ItemClick

        'Execute the flip horizontal command
        lblCmd.Text = String.Empty
        bMeasureFlag = False
        ' The label is cleared even when nothing is selected and no flip happens.
        If CADAll.IsAnythingSelected() Then FlipHorizontal()

    End Sub


    Private Sub btnFlipV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFV.ItemClick

        'Execute the flip vertical command
        lblCmd.Text = String.Empty
        bMeasureFlag = False
        If CADAll.IsAnythingSelected() Then FlipVertical()

    End Sub


    Private Sub btnMovePt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMP.ItemClick

        glCurrUserTool = Commands.tbMP
        bMeasureFlag = False
        ProcessCommands()

    End Sub


    Private Sub btnMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMS.ItemClick

        ' Each new measurement starts its running total at zero.
        TotalDist = 0
        sMsg = "Measure Distance (MS): SNAP to a point to measure from and then SNAP to a point to measure to."
        lblCmd.Text = sMsg
        glCurrUserTool = Commands.tbMS
        ProcessCommands()

    End Sub


    Private Sub btnMeasureAngle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tbMA.ItemClick

        'Send the measure angle command to process the command line command
        glCurrUserTool = Commands.tbMA
        bMeasureFlag = False
        ProcessCommands()

    End Sub


    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub


    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFO.ItemClick

        frmOpen.ShowDialog()

    End Sub

    Private Sub btnMirror_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMirror.ItemClick

        glCurrUserTool = Commands.tbMR
        ProcessCommands()

    End Sub

    Private Sub btnGroup_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles tbGP.ItemClick

        'Create a group object from objects that are multiple selected in the window
        glCurrUserTool = Commands.tbGP
        ProcessCommands()

    End Sub


    Private Sub btnUngroup_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tbGX.ItemClick

        'Ungroup a group object that is currently selected
        glCurrUserTool = Commands.tbGX
        ProcessCommands()

    End Sub


    Private Sub btnZP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZP.ItemClick

        CADAll.ZoomPreviousTool()

    End Sub


    Private Sub btnZoomAll_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZA.ItemClick

        'Do a zoom all display command
        CADAll.ZoomAllTool()

    End Sub


    Private Sub btnZoomWin_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZW.ItemClick

        'Zoom into a window view by the mouse points clicked
        CADAll.ZoomWindowTool()

    End Sub


    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZO.ItemClick

        'Zoom out on the window view by a user defined scale factor
        CADAll.ZoomOutTool()

    End Sub


    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZI.ItemClick

        'Zoom in on the window view by a user defined scale factor
        CADAll.ZoomInTool()

    End Sub


    Private Sub btnConstPt_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tbCP.ItemClick

        'Set the construction point command
        glCurrUserTool = Commands.tbCP
        ProcessCommands()

    End Sub


    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDone.ItemClick

        'Set the Component Flag back to what it was before entering the Full Screen Flag
        giComponentFlag = giTempComponentFlag

        'Sets the Fullscreenflag to false
        gbFullScreenFlag = False

        ' Text height returns to 0.15, not to the value it had before this window opened.
        udtText.TextHeight = 0.15

        'Remove any Temporary Files
        KillTempFiles()

        'Close the current launched form
        MyBase.Dispose()

        'Return Form Display
        gsFormFlag = gsPrevFormLoadedFlag

        'Shows the new form
        ShowForm()

    End Sub


    Private Sub lblSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSave.Click

        'Save the file
        Dim sFile As String = gsSystemPath _
                                        & "\Contents" _
                                        & "\" & "FullScreen" & ".pat"

        ' Every save writes to the same FullScreen.pat under Contents.
        bReturnVal = CADAll.SaveLAS(sFile)

    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCH.ItemClick

        ' The change dialog opens only when something is selected; otherwise the user gets a
        ' message.
        If gActiveCAD.IsAnythingSelected Then

            frmChange.Visible = True

        Else
            'Bring up a dialog box
            sMsg = "Please select objects to change."
            CustomBox(sMsg, 1)
        End If

    End Sub

    Private Sub btnSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkSE.CheckedChanged

        Dim bChecked As Boolean

        bChecked = chkSE.Checked

        ' The checked state is passed straight to the engine's add-to-selection setting.
        CADAll.SetAddToSelection(bChecked)

    End Sub


    Private Sub btnPan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles chkPan.CheckedChanged

        Dim bChecked As Boolean = chkPan.Checked

        ' Unchecking Pan runs the same steps as Escape and stops whatever tool is running.
        If bChecked = True Then CADAll.AutoPanTool()
        If bChecked = False Then

            CADAll.ClearCommand()
            CADAll.AbortTool()
            CADAll.RedrawTool()
            lblCmd.Text = String.Empty

        End If

    End Sub


    Private Sub btnColorSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbColor.ItemClick

        ' FirstSelected overwrites the ID from First, so the colour comes from the first selected
        ' object.
        Dim lObjID As Long = -1
        Dim pR, pG, pB As Long

        'Grab first entity in Database
        gActiveCAD.First(lObjID)

        'Get the first selected entity
        gActiveCAD.FirstSelected(lObjID)

        'Get color information from that entity
        gActiveCAD.GetColorRGB(lObjID, pR, pG, pB)

        'Set filter to objects of same color
        gActiveCAD.SetSelectionFilterByRGB(-1, -1, pR, pG, pB, -1, -1)

        'Activate the filter
        gActiveCAD.SetSelectionFilterActive(True)

        'Select everything
        gActiveCAD.SelectAll()

        'Forces a refresh
        gActiveCAD.RedrawTool()

        'Restore the filter
        gActiveCAD.SetSelectionFilterActive(False)

        'Focus back to CAD window
        gActiveCAD.Focus()

        'Set the user tool back to 0
        glCurrUserTool = Commands.tbaDefault

        'Clear the currently selection
        lblCmd.Text = String.Empty

    End Sub

    Private Sub picIcon_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles picIcon.ItemClick

        ' This command runs only outside release mode.
        If gbReleaseMode = False Then
            glCurrUserTool = 2241
            ProcessCommands()
        End If

    End Sub

End Class
