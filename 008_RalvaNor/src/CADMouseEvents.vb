''' <summary>
''' Routes mouse and tool events from the CAD control through click-count state shared in globals
''' and keyed on glCurrUserTool. CADMouseDown stores clicked points in the global point fields,
''' advances glClickCount, updates the prompt in lblCmd, and for some tools calls ShowDocker to show
''' that tool's panel on frmDocker. CADNewMessage turns the control's current tool state into prompt
''' text. CADToolComplete clears finished zoom and snap tools and decides whether the user tool
''' ends. CloseDocker shuts the tool down, resets the selection filter and saves the docker
''' position. When gbSelectFlag is set, the next CADNewMessage or CADToolComplete call clears it and
''' returns at once.
''' </summary>
Friend Module CADMouseEvents
    ''' <summary>
    ''' Message text for CustomBox; it is only set by the mirror tool's group check and keeps its
    ''' last value between calls.
    ''' </summary>
    Private sMsg As String = ""
    ''' <summary>
    ''' Holds the CustomBox result for the mirror group message; nothing in this module reads it
    ''' afterwards.
    ''' </summary>
    Private iResponse As Integer = 0

#Region "Cameo Mouse Functions"
    'MouseDown event
    Friend Sub CADMouseDown(ByVal X As Double, ByRef Y As Double)
        ' Handles one mouse press for the active user tool. Each tool case reads glClickCount to
        ' learn which press this is, stores X and Y in the shared point globals, then raises the
        ' count and shows the next prompt. The press after the last stage sets glClickCount and
        ' glToolID back to 0, so the next press starts the tool over. For example, Square Corners
        ' stores gdpP0 on count 0 and resets on count 1.
        Dim bRet As Boolean
        Dim drwPoint1, drwPoint2 As Point2d
        Dim lCurrTool, lTempKind As Long
        Dim ptDocker As System.Drawing.Point, iWidth, iHeight As Integer

        bRet = False
        lCurrTool = -1
        lTempKind = -1
        ptDocker = New System.Drawing.Point
        iWidth = 35
        iHeight = 25

        Select Case udtGlobal.SkinName
            Case "Metropolis"
                iWidth = iWidth + 40
                iHeight = iHeight + 15
        End Select

        ptDocker.X = 4
        ptDocker.Y = 4

        ' Any exception is passed to GeneralErrorNoDialog with this method's name, taken by
        ' reflection, so no dialog is shown; glClickCount keeps whatever value it had reached
        ' before the failure.
        Try
            Select Case glCurrUserTool
                Case CTypes.cmLineForLine 'Line for line
                    ' Line for line has a single stage: record the press point and open the
                    ' docker; glClickCount is left unchanged.
                    gdpP0.X = X
                    gdpP0.Y = Y
                    ShowDocker()

                Case CTypes.cmSquareCorner 'Square Corners
                    ' First press stores the point, passes glEHandle0 to FirstSelected for the
                    ' current selection, moves to count 1 and opens the Square Corners panel; the
                    ' next press only resets the tool.
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        bRet = gActiveCAD.FirstSelected(glEHandle0)
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1301
                        ShowDocker()
                    ElseIf glClickCount = 1 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmAlignEntity 'Alignment point
                    'Align the selected object to the last copied plan
                    If glClickCount = 0 Then
                        ' Each of the four presses fills one of gdpAlignPt0 to gdpAlignPt3 in
                        ' order and shows the prompt for the next point, so the points reach
                        ' AlignSelectedBP in click order.
                        gdpAlignPt0.X = X
                        gdpAlignPt0.Y = Y
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str102
                    ElseIf glClickCount = 1 Then
                        gdpAlignPt1.X = X
                        gdpAlignPt1.Y = Y
                        glClickCount = 2
                        lblCmd.Text = My.Resources.str103
                    ElseIf glClickCount = 2 Then
                        gdpAlignPt2.X = X
                        gdpAlignPt2.Y = Y
                        glClickCount = 3
                        lblCmd.Text = My.Resources.str104
                    ElseIf glClickCount = 3 Then
                        gdpAlignPt3.X = X
                        gdpAlignPt3.Y = Y
                        glClickCount = 4
                        ' Runs once the fourth point is stored. The count is already 4, so one
                        ' more press resets the tool instead of aligning again.
                        AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt2, gdpAlignPt3)
                        gActiveCAD.RedrawTool()
                    ElseIf glClickCount = 4 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmLocateSetPoint 'Locate Set Point
                    ' Same two-press pattern as Square Corners, but it opens the Locate Set Point
                    ' panel, which ShowDocker fills with gdPrevLocateDist.
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        bRet = gActiveCAD.FirstSelected(glEHandle0)
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str712
                        ShowDocker()
                    ElseIf glClickCount = 1 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmMirror3ptLine 'Mirror/Flip selected object(s)
                    'Flip selected object
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        ' The entity under the press point is found first; if it is a group, the
                        ' message box is shown and the tool is reset before anything is erased or
                        ' mirrored.
                        glEHandle0 = FindEntityBP(gdpP0)
                        lTempKind = gActiveCAD.GetKind(glEHandle0)

                        If lTempKind = CKinds.knGroup Then 'Check that it's also a group
                            sMsg = "Please ungroup selected objects before mirroring."
                            iResponse = CustomBox(sMsg, 1)
                            glClickCount = 0
                            glToolID = 0
                            Exit Sub
                        End If

                        ' Points 0 and 1 of the picked entity are read before it is marked erased.
                        ' They are then passed with True to MirrorSelectedBP, and the selection is
                        ' cleared. Because the count is then 1, the next press only resets the
                        ' tool.
                        GetPointBP(glEHandle0, 0, drwPoint1)
                        GetPointBP(glEHandle0, 1, drwPoint2)

                        bRet = gActiveCAD.SetErased(glEHandle0, True)

                        MirrorSelectedBP(drwPoint1, drwPoint2, True)
                        glClickCount = 1
                        bRet = gActiveCAD.DeSelectAll()
                        gActiveCAD.RedrawTool()
                    ElseIf glClickCount = 1 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmReduceArc 'Reduce Arc
                    ' Reduce Arc needs one press: store the point, show the prompt and open its
                    ' panel; the second press resets the tool.
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1110
                        ShowDocker()
                    ElseIf glClickCount = 1 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmRoundCorner 'Round Corners
                    ' Round Corners takes two points, gdpP0 then gdpP1, and opens its panel only
                    ' after the second; a third press resets the tool.
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1113
                    ElseIf glClickCount = 1 Then
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glClickCount = 2
                        lblCmd.Text = My.Resources.str1114
                        ShowDocker()
                    ElseIf glClickCount = 2 Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                Case CTypes.cmSketchEntity 'Sketch
                    Select Case lCurrTool
                        Case 1
                            lblCmd.Text = My.Resources.str1236
                        Case 2
                            lblCmd.Text = My.Resources.str1237
                    End Select

                Case CTypes.cmMicroSelect 'Micro-Select
                    ' First press stores the point and shows frmTextEditor; this method has no
                    ' branch for later counts, so further presses do nothing here while
                    ' glClickCount stays 1.
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        frmTextEditor.Show()
                        glClickCount = 1
                        lblCmd.Text = ""
                    End If
            End Select
        Catch ex As Exception
            ' Same reporting path as the other handlers: the method name and the exception go to
            ' GeneralErrorNoDialog.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides every listed panel, then sizes frmDocker to the one panel that matches glCurrUserTool
    ''' plus a margin, places that panel at (4,4) and shows the form. The margin is 35 high by 25
    ''' wide, or 75 by 40 with the Metropolis skin; for example, a panel 100 high then gives a form
    ''' 175 high.
    ''' </summary>
    Friend Sub ShowDocker()
        Dim ptDocker As System.Drawing.Point, iHeight, iWidth As Integer
        ptDocker = New System.Drawing.Point
        iHeight = 35
        iWidth = 25

        Select Case udtGlobal.SkinName
            Case "Metropolis"
                iHeight = iHeight + 40
                iWidth = iWidth + 15
        End Select

        ptDocker.X = 4
        ptDocker.Y = 4

        ' Each panel in this list is hidden first, so only the panel chosen below is left visible.
        frmDocker.fraBF.Visible = False
        frmDocker.fraCH.Visible = False
        frmDocker.fraCO.Visible = False
        frmDocker.fraLP.Visible = False
        frmDocker.fraOF.Visible = False
        frmDocker.fraPR.Visible = False
        frmDocker.fraRA.Visible = False
        frmDocker.fraRC.Visible = False
        frmDocker.fraRU.Visible = False
        frmDocker.fraSE.Visible = False
        frmDocker.fraSF.Visible = False
        frmDocker.fraSG.Visible = False
        frmDocker.fraSK.Visible = False
        frmDocker.fraSQ.Visible = False
        frmDocker.fraSymSelect.Visible = False
        frmDocker.fraSZ.Visible = False
        frmDocker.fraTEChange.Visible = False
        ' The caption is set to this fixed text for every tool. A tool with no case below gets
        ' this caption with all listed panels hidden.
        frmDocker.Text = "Line for Line"

        Select Case glCurrUserTool
            Case CTypes.cmBestFit
                frmDocker.Height = frmDocker.fraBF.Height + iHeight
                frmDocker.Width = frmDocker.fraBF.Width + iWidth
                frmDocker.fraBF.Location = ptDocker
                frmDocker.fraBF.Visible = True
            Case CTypes.cmChamfer
                frmDocker.Height = frmDocker.fraCH.Height + iHeight 'Chamfer Corners
                frmDocker.Width = frmDocker.fraCH.Width + iWidth
                frmDocker.fraCH.Location = ptDocker
                frmDocker.fraCH.Visible = True
            Case CTypes.cmCopyCameoToCAD
                frmDocker.Height = frmDocker.fraCO.Height + iHeight 'Copy Cameo to CAD
                frmDocker.Width = frmDocker.fraCO.Width + iWidth
                frmDocker.fraCO.Location = ptDocker
                frmDocker.fraCO.Visible = True
            Case CTypes.cmLocateSetPoint
                frmDocker.Height = frmDocker.fraLP.Height + iHeight 'Locate Set Point
                frmDocker.Width = frmDocker.fraLP.Width + iWidth
                frmDocker.fraLP.Location = ptDocker
                frmDocker.fraLP.Visible = True
                ' Locate Set Point and Offset panels are prefilled from the last used distance
                ' globals, which are converted implicitly to text.
                frmDocker.txtLP0.Text = gdPrevLocateDist
            Case CTypes.cmOffset
                frmDocker.Height = frmDocker.fraOF.Height + iHeight 'Offset
                frmDocker.Width = frmDocker.fraOF.Width + iWidth
                frmDocker.fraOF.Location = ptDocker
                frmDocker.fraOF.Visible = True
                frmDocker.txtOF.Text = gdPrevOffsetDist
            Case CTypes.cmProject
                frmDocker.Height = frmDocker.fraPR.Height + iHeight 'Project
                frmDocker.Width = frmDocker.fraPR.Width + iWidth
                frmDocker.fraPR.Location = ptDocker
                frmDocker.fraPR.Visible = True
            Case CTypes.cmReduceArc
                frmDocker.Height = frmDocker.fraRA.Height + iHeight 'Reduce Arc
                frmDocker.Width = frmDocker.fraRA.Width + iWidth
                frmDocker.fraRA.Location = ptDocker
                frmDocker.fraRA.Visible = True
            Case CTypes.cmReduceCircle
                frmDocker.Height = frmDocker.fraRC.Height + iHeight 'Reduce Circle
                frmDocker.Width = frmDocker.fraRC.Width + iWidth
                frmDocker.fraRC.Location = ptDocker
                frmDocker.fraRC.Visible = True
            Case CTypes.cmRoundCorner
                frmDocker.Height = frmDocker.fraRU.Height + iHeight 'Round Corners
                frmDocker.Width = frmDocker.fraRU.Width + iWidth
                frmDocker.fraRU.Location = ptDocker
                frmDocker.fraRU.Visible = True
            Case CTypes.cmScaleByFactor
                frmDocker.Height = frmDocker.fraSF.Height + iHeight 'Scale by Factor
                frmDocker.Width = frmDocker.fraSF.Width + iWidth
                frmDocker.fraSF.Location = ptDocker
                frmDocker.fraSF.Visible = True
            Case CTypes.cmScaleToLength
                frmDocker.Height = frmDocker.fraSG.Height + iHeight 'Scale to Length
                frmDocker.Width = frmDocker.fraSG.Width + iWidth
                frmDocker.fraSG.Location = ptDocker
                frmDocker.fraSG.Visible = True
            Case CTypes.cmSketchEntity
                frmDocker.Height = frmDocker.fraSK.Height + iHeight 'Sketch
                frmDocker.Width = frmDocker.fraSK.Width + iWidth
                frmDocker.fraSK.Location = ptDocker
                frmDocker.fraSK.Visible = True
            Case CTypes.cmSquareCorner
                frmDocker.Height = frmDocker.fraSQ.Height + iHeight 'Square Corners
                frmDocker.Width = frmDocker.fraSQ.Width + iWidth
                frmDocker.fraSQ.Location = ptDocker
                frmDocker.fraSQ.Visible = True
            Case CTypes.cmSymmetrical
                frmDocker.Height = frmDocker.fraSZ.Height + iHeight 'Symmetrical
                frmDocker.Width = frmDocker.fraSZ.Width + iWidth
                frmDocker.fraSZ.Location = ptDocker
                frmDocker.fraSZ.Visible = True
            Case CTypes.cmTextEditor 'Text Editor
                frmDocker.Height = frmDocker.fraTEChange.Height + iHeight
                frmDocker.Width = frmDocker.fraTEChange.Width + iWidth
                frmDocker.fraTEChange.Location = ptDocker
                frmDocker.fraTEChange.Visible = True
            ' GRTool, MTTool and RNTool are compared against glCurrUserTool like the CTypes
            ' values, but they are not members of CTypes.
            Case GRTool 'Grid Settings
                frmDocker.Height = frmDocker.fraGR.Height + iHeight
                frmDocker.Width = frmDocker.fraGR.Width + iWidth
                frmDocker.fraGR.Location = ptDocker
                frmDocker.fraGR.Visible = True
            Case MTTool 'Mitre
                frmDocker.Height = frmDocker.fraMT.Height + iHeight
                frmDocker.Width = frmDocker.fraMT.Width + iWidth
                frmDocker.fraMT.Location = ptDocker
                frmDocker.fraMT.Visible = True
            Case RNTool 'Rounding
                frmDocker.Height = frmDocker.fraRN.Height + iHeight
                frmDocker.Width = frmDocker.fraRN.Width + iWidth
                frmDocker.fraRN.Location = ptDocker
                frmDocker.fraRN.Visible = True
        End Select

        ' frmDocker is a default form instance, so after CloseDocker disposes it, the next access
        ' here builds a new form.
        frmDocker.Show()
    End Sub

    ''' <summary>
    ''' Ends the current user tool. It clears the control's command and tool, empties gsCmdLine and
    ''' the prompt, resets the selection filter to -1 or Color.Empty and turns it off, then runs the
    ''' per-tool cleanup. Finally it saves the docker position, disposes the forms and calls
    ''' UpdateSettings.
    ''' </summary>
    Friend Sub CloseDocker()

        Try
            gbShowDocker = False
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.RedrawTool()
            gsCmdLine = ""
            lblCmd.Text = ""

            'Init the Selection Filter Struct and make it inactive
            SelFilter.Width = -1
            SelFilter.Style = -1
            SelFilter.Color = Color.Empty
            SelFilter.Layer = -1
            SelFilter.Kind = -1

            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()

            'End of operation, cleanup...
            Dim lClosingTool As Long = glCurrUserTool
            ' lClosingTool keeps the tool id from before this Select because the Locate,
            ' Micro-Select and Else branches set glCurrUserTool to 0; the form choice further down
            ' depends on the saved value.
            Select Case glCurrUserTool
                Case CTypes.cmLocateSetPoint, CTypes.cmMicroSelect
                    ' These two tools also abort the control's pending operation and are recorded
                    ' in glPrevUserTool before being cleared.
                    gActiveCAD.AbortOperation()
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                Case CTypes.cmChangeProps
                    ' Change Properties keeps glCurrUserTool and pushes Obj's layer and colour
                    ' back to the control with -1 as the handle argument.
                    gActiveCAD.SetLayer(-1, Obj.Layer)
                    gActiveCAD.SetColor(-1, Obj.Color)
                Case Else
                    glCurrUserTool = 0
            End Select

            ' The position is copied while the form is still alive, because it is disposed just
            ' below.
            udtFormSettings.formDockerPt.X = frmDocker.Location.X
            udtFormSettings.formDockerPt.Y = frmDocker.Location.Y

            ' Object Info disposes frmObjectInfo; every other tool disposes frmDocker here, and
            ' frmDocker is disposed again after UpdateSettings in every case.
            Select Case lClosingTool
                Case CTypes.cmObjectInfo
                    frmObjectInfo.Dispose()
                Case Else
                    frmDocker.Dispose()
            End Select

            ' Runs after the docker position is copied into udtFormSettings, so it sees the
            ' position from this close.
            UpdateSettings()
            gbShowDocker = False
            frmDocker.Dispose()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Friend Sub CADNewMessage()
        ' Both start at -1; if a state outside the cases below comes back, lblCmd keeps its
        ' previous text.
        Dim lState As Long = -1
        Dim lID As Long = -1

        'Skip if the tool is being clicked from within the docker
        If gbSelectFlag Then
            gbSelectFlag = False
            Exit Sub
        End If

        Try
            lID = gActiveCAD.GetCurrentToolId
            lState = gActiveCAD.GetCurrentToolState()

            ' While a zoom rectangle is in state 1, its prompt replaces the user tool prompt and
            ' the method returns before the tool Select.
            If glCurrZoomTool = CTypes.cmZoomRectangle Then
                lState = gActiveCAD.GetCurrentToolState()
                If lState = 1 Then
                    lblCmd.Text = My.Resources.str1601
                    Exit Sub
                End If
            End If

            ' Each user tool maps only some states to a prompt, for example state 1 for Angle and
            ' states 0 and 1 for Connect Dots.
            Select Case glCurrUserTool
                Case CTypes.cmSetPoint 'Set Entity
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str121
                        Case 2
                            lblCmd.Text = My.Resources.str122
                    End Select

                Case CTypes.cmAlignPoint 'Alignment point
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str201
                        Case 2
                            lblCmd.Text = My.Resources.str202
                    End Select

                Case CTypes.cmAngle 'Angle
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str311
                    End If

                Case CTypes.cmConnectDots 'Connect Dots
                    Select Case lState
                        Case 0
                            lblCmd.Text = My.Resources.str315
                        Case 1
                            lblCmd.Text = My.Resources.str316
                    End Select

                Case CTypes.cmCopyCameoToCAD 'Copy Cameo to CAD
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str321
                    End If

                Case CTypes.cmCopyParallel 'Copy Parallel
                    Select Case lState
                        Case 0
                            lblCmd.Text = My.Resources.str3151
                        Case 1
                            lblCmd.Text = My.Resources.str3161
                    End Select

                Case CTypes.cmFlip 'Mirror/Flip
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str332
                        Case 2
                            lblCmd.Text = My.Resources.str331
                    End Select

                Case CTypes.cmExtend 'Extend
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str501
                    End If

                Case CTypes.cmRectangle 'Rectangle/Draw
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str701
                    End If

                Case CTypes.cmFillet 'Fillet
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str825
                        Case 2
                            lblCmd.Text = My.Resources.str827
                    End Select

                Case CTypes.cmMirror3ptLine 'Mirror
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str811
                    End If

                Case CTypes.cmDiagonalLineParallel 'Diagonal Line
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str751 'Diagonal Line
                        Case 2
                            lblCmd.Text = My.Resources.str752 'Diagonal Line Parallel
                    End Select

                Case CTypes.cmReduceEntity 'Reduce Arc/Circle
                    If lState = 0 Then
                        lblCmd.Text = My.Resources.str11149
                    End If

                Case CTypes.cmRotate 'Rotate
                    ' Rotate also copies the control's tool id into glToolID, which
                    ' CADToolComplete compares with CmdID to decide whether to close the docker.
                    glToolID = gActiveCAD.GetCurrentToolId
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str1101
                    End If

                Case CTypes.cmFreehand
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str1117
                    End If

                Case CTypes.cmSymmetricalSelect
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str1221
                    End If

                Case CTypes.cmSketchEntity
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str1236
                        Case 2
                            lblCmd.Text = My.Resources.str1237
                    End Select

                Case CTypes.cmIntersection
                    Select Case lState
                        Case 1
                            lblCmd.Text = My.Resources.str1291
                        Case 2
                            lblCmd.Text = My.Resources.str1292
                    End Select

                Case CTypes.cmZoomRectangle
                    If lState = 1 Then
                        lblCmd.Text = My.Resources.str1601
                    End If
            End Select

        Catch ex As Exception
            ' Exceptions from the control calls are reported without a dialog, and the prompt
            ' stays as it was.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Called when the control finishes a tool, with CmdID naming that tool. If gbDockerSelect is
    ''' set, it does nothing, and gbSelectFlag is left as it is. Otherwise a set gbSelectFlag is
    ''' cleared and the call ends. In all other cases, zoom and snap tools are cleared when CmdID
    ''' matches them, and then the user tool is kept, ended, or ended with the docker closed.
    ''' </summary>
    Friend Sub CADToolComplete(ByRef CmdID As Integer)
        Dim bRet As Boolean

        Try
            'Skip if the tool is being clicked from within the docker
            If gbDockerSelect Then
                'Do nothing
            ElseIf gbSelectFlag Then
                gbSelectFlag = False
                Exit Sub
            Else
                ' The zoom rectangle is cleared only when the completed command is the zoom
                ' itself, so other completions leave it running.
                If glCurrZoomTool = CTypes.cmZoomRectangle Then
                    If CmdID = glCurrZoomTool Then
                        lblCmd.Text = ""
                        glCurrZoomTool = 0
                    End If
                End If

                ' End Point, Mid Point and Intersection snaps are cleared in the same way, only
                ' when CmdID matches glCurrSnapTool.
                Select Case glCurrSnapTool
                    Case CTypes.cmEndPoint, CTypes.cmMidPoint, CTypes.cmIntersection
                        If CmdID = glCurrSnapTool Then
                            lblCmd.Text = ""
                            glCurrSnapTool = 0
                        End If
                End Select

                ' The user tool goes through this Select even when a zoom or snap was just
                ' cleared.
                Select Case glCurrUserTool
                    Case CTypes.cmAlignEntity
                        ' Align ends on completion and is remembered in glPrevUserTool; the docker
                        ' is left as it is.
                        glPrevUserTool = glCurrUserTool
                        glCurrUserTool = 0
                    Case CTypes.cmLineForLine, CTypes.cmLocateSetPoint, CTypes.cmFillet, CTypes.cmMeasurement, CTypes.cmChangeProps, CTypes.cmReduceArc, CTypes.cmRoundCorner, CTypes.cmSymmetrical, CTypes.cmSquareCorner 'To prevent the Global.Tool_ID = 0 with the CMeasurement
                        'Do nothing
                    Case CTypes.cmAttributes, CTypes.cmDrawArrow, CTypes.cmScrollCAD, CTypes.cmStretch, CTypes.cmTrim, CTypes.cmZoomWindow
                        ' These tools end at once and are remembered in glPrevUserTool; unlike the
                        ' Else branch, they do not touch the docker or the selection.
                        glPrevUserTool = glCurrUserTool
                        glCurrUserTool = 0
                    Case Else
                        ' Any other tool closes the docker only when the completed id equals
                        ' glToolID. For example, Rotate stores its id in CADNewMessage, so its own
                        ' completion closes the docker, while a different CmdID leaves the tool
                        ' running.
                        If CmdID = glToolID Then
                            ' The position is saved before Dispose and before UpdateSettings,
                            ' matching the order used in CloseDocker.
                            udtFormSettings.formDockerPt = frmDocker.Location
                            frmDocker.Dispose()
                            UpdateSettings()
                            gbShowDocker = False
                            lblCmd.Text = ""
                            bRet = gActiveCAD.DeSelectAll()
                            gActiveCAD.RedrawTool()
                            glCurrUserTool = 0
                        End If
                End Select
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

#End Region

End Module
