''' <summary>
''' Routes the CAD control's mouse-down, prompt-update and tool-complete events for the user tool
''' held in glCurrUserTool, and opens or closes the docker panel that collects each tool's input.
''' CADMouseDown uses giClickCount as a two-click state machine: the first click stores the point in
''' gdpP0 and starts the tool, and the next click resets the count and usually glToolID. ShowDocker
''' picks frmDockerOB or frmDocker by tool id, hides every frame on that form, then sizes the form
''' to the tool's frame and shows it. CloseDocker undoes this, saving the form location and settings
''' before the tool id is cleared. CADNewMessage and CADToolComplete react to the CAD tool's state
''' and completion, and share gbSelectFlag and glCurrZoomTool to suppress or redirect prompts.
''' </summary>
Module modSYSCADMouseEvents

    ''' <summary>
    ''' Message text passed to CustomBox; it is held at module level and overwritten before each
    ''' use.
    ''' </summary>
    Private sMsg As String = ""
    ''' <summary>
    ''' Receives the CustomBox result when CADMouseDown rejects a grouped selection for mirroring.
    ''' </summary>
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Id of the zoom tool in progress, starting at -1. CADNewMessage and CADToolComplete compare
    ''' it with 2273, and CADToolComplete resets it to 0 once a completion with that id arrives.
    ''' </summary>
    Private glCurrZoomTool As Long = -1

    ' 06-28-04

    '****************************************************************************
    ' CADMouseDown
    '
    ' Activates/Deactivates DataBar/Docker to enter info for step 1.
    '
    ' Notches (NT):
    '      Pass &2150, see Toolbar ID's in modINIGlobals. Note that you
    '      pass the decimal value, not the Hex value.
    '      CurrObjectID will have the Id of the Object Selected
    '          1. Check this Id for a VALID Id for your purpose    (GetKind=4 for polyline)
    ' Cuts/Holes (CH), Perimeter Notches (PN), Schematic Fold Notches (SF), All features:
    '      Pass &2133, see Toolbar ID's in modINIGlobals.
    '          1. Check this Id for a VALID Id for your purpose    (GetKind=4 for polyline)
    ' All Other functions can have their functional pieces entered here as
    ' above... you do ALL of the work here.
    '
    ' 06/02/2004
    '
    '      [ Parameters ]
    '      Type          Name               I/O     Description
    '      Double          X                 I/ />      Point To Set To The Starting X Location
    '      Double          Y                 I/ />      Point To Set To The Starting Y Location
    '
    Friend Sub CADMouseDown(ByVal X As Double, ByVal Y As Double)

        ' P1 and P2 receive the first two points of the picked entity, and these two points become
        ' the mirror line.
        Dim P1 As Point2d, P2 As Point2d
        Dim bRetValue As Boolean
        ' Holds the entity kind returned by GetKind; kind 14 is treated as a group and refused.
        Dim lTempNum As Long

        ' Each case treats giClickCount 0 as the first click and 1 as the click that ends the
        ' tool. Any tool id not listed falls to the empty Case Else and does nothing here.
        Select Case glCurrUserTool

            Case 2133                                       ' Mirror Options
                If giClickCount = 0 Then                     ' First call,corresponds to step 1
                    gdpP0.X = X                             ' Entered By locate mgr or CAD mouse
                    gdpP0.Y = Y                             ' Entered By locate mgr or CAD mouse

                    ' The entity is found at the clicked point, not taken from the current
                    ' selection as the Notches case does.
                    glEHandle0 = FindEntityBP(gdpP0)
                    lTempNum = gActiveCAD.GetKind(glEHandle0)
                    ' A group (kind 14) is refused. After the message, both the click count and
                    ' glToolID are cleared, so the next click starts over instead of mirroring.
                    If lTempNum = 14 Then           ' Oops! This is a group. It must be ungrouped before mirroring.
                        sMsg = "Please ungroup selected objects before mirroring."
                        iResponse = CustomBox(sMsg, 1)
                        giClickCount = 0
                        glToolID = 0
                        Exit Sub
                    End If

                    ' Points 0 and 1 of the picked entity define the mirror line; for a line from
                    ' (0,0) to (10,0) the axis is the X axis. They are read first, while the
                    ' entity is still present.
                    Call GetPointBP(glEHandle0, 0, P1)              ' Gets Point 1 of the object selected
                    Call GetPointBP(glEHandle0, 1, P2)              ' Gets Point 2 of the object selected
                    ' The original entity is marked erased before the mirror is made. Afterwards
                    ' the selection is cleared and the tool redrawn.
                    bRetValue = gActiveCAD.SetErased(glEHandle0, True) ' Deletes old object (i.e., notched part)
                    MirrorSelectedBP(P1, P2, True)                   ' Mirror the part
                    giClickCount = 1
                    bRetValue = gActiveCAD.DeSelectAll()
                    gActiveCAD.RedrawTool()
                ElseIf giClickCount = 1 Then
                    giClickCount = 0
                    glToolID = 0
                End If

            Case 2150                                       ' Notches
                If giClickCount = 0 Then                     ' First call,corresponds to step 1
                    gdpP0.X = X                             ' Entered By locate mgr or CAD mouse
                    gdpP0.Y = Y                             ' Entered By locate mgr or CAD mouse
                    ' Unlike Mirror, the handle comes from the first item in the CAD selection
                    ' rather than from the clicked point, although gdpP0 is still stored.
                    bRetValue = gActiveCAD.FirstSelected(glEHandle0)  ' Store Selected To Global Array
                    giClickCount = 1
                    lblCmd.Text = "Notches (NT): Select the object on which to place the notch."
                    ' For 2150, ShowDocker picks fraNT on frmDockerOB and refills its depth and
                    ' width boxes with defaults.
                    ShowDocker()
                ElseIf giClickCount = 1 Then
                    giClickCount = 0
                    glToolID = 0
                End If


            Case 2190                                       ' Rotate
                If giClickCount = 0 Then                     ' First call,corresponds to step 1
                    gdpP0.X = X                             ' Entered By locate mgr or CAD mouse
                    gdpP0.Y = Y                             ' Entered By locate mgr or CAD mouse
                    ' No geometry changes on this click; only the point and the prompt are set
                    ' before ShowDocker opens fraRA.
                    giClickCount = 1
                    lblCmd.Text = "Rotate by Angle (RA): Enter degrees to rotate and press Apply"
                    ShowDocker()
                ElseIf giClickCount = 1 Then
                    giClickCount = 0
                    glToolID = 0
                End If


            Case 2241                                       ' Edit Text
                If giClickCount = 0 Then                     ' First call,corresponds to step 1
                    gdpP0.X = X                             ' Entered By locate mgr or CAD mouse
                    gdpP0.Y = Y                             ' Entered By locate mgr or CAD mouse
                    ' Only the first click acts for Edit Text. It opens frmTextEditor and leaves
                    ' giClickCount at 1, so later clicks pass through this case without effect
                    ' until something else resets the count.
                    frmTextEditor.Show()
                    giClickCount = 1
                    lblCmd.Text = ""
                End If


            Case 2182                                       ' Symbols
                If giClickCount = 0 Then                     ' First call,corresponds to step 1
                    gdpP0.X = X                             ' Entered By locate mgr or CAD mouse
                    gdpP0.Y = Y                             ' Entered By locate mgr or CAD mouse
                    ' DrawSymbols places a symbol with this single click.
                    DrawSymbols()                           ' To Draw A Symbol by 1 click
                    giClickCount = 1
                    lblCmd.Text = ""
                ElseIf giClickCount = 1 Then
                    giClickCount = 0
                End If


            Case Else
        End Select

    End Sub

    '****************************************************************************
    ' ShowDocker
    '
    ' 04-11-05

    '****************************************************************************
    Friend Sub ShowDocker()
        ' Every frame is placed at (4,4) inside its form.
        Dim p As New Point
        ' iTemp and iWTemp are padding added to the frame's height and width to give the form's
        ' size. With Metropolis, a 200 by 300 frame gives a 275 by 340 form instead of 235 by 325.
        Dim iTemp As Integer = 35
        Dim iWTemp As Integer = 25
        ' Metropolis skin requires more room
        Select Case udtGlobal.SkinName
            Case "Metropolis"
                iTemp = iTemp + 40
                iWTemp = iWTemp + 15
            Case Else
        End Select

        p.X = 4
        p.Y = 4

        ' Hiding every frame on the chosen form first leaves only the frame set below visible,
        ' even if an earlier tool left another frame showing.
        Select Case glCurrUserTool
            ' These eleven IDs are the tools whose frames live on frmDockerOB. The same list
            ' appears in the show step below, twice in CloseDocker and in the tool-completion
            ' close, and all five must stay identical or a panel will be shown on one form and saved or disposed on the other.
            Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228
                frmDockerOB.fraCH.Visible = False
                frmDockerOB.fraNT.Visible = False
                frmDockerOB.fraPS.Visible = False
                frmDockerOB.fraOM.Visible = False
                frmDockerOB.fraOP.Visible = False
                frmDockerOB.fraRL.Visible = False
                frmDockerOB.fraSF.Visible = False
                frmDockerOB.fraSY.Visible = False
                frmDockerOB.fraNameGroup.Visible = False
                frmDockerOB.fraSymSelect.Visible = False
                frmDockerOB.fraSizeMgr.Visible = False

            ' Any other id, including ids with no frame case below, uses frmDocker.
            Case Else
                frmDocker.fraCO.Visible = False
                frmDocker.fraDT.Visible = False
                frmDocker.fraFD.Visible = False
                frmDocker.fraFI.Visible = False
                frmDocker.fraFP.Visible = False
                frmDocker.fraFT.Visible = False
                frmDocker.fraGR.Visible = False
                frmDocker.fraLP.Visible = False
                frmDocker.fraMD.Visible = False
                frmDocker.fraMT.Visible = False
                frmDocker.fraOF.Visible = False
                frmDocker.fraRA.Visible = False
                frmDocker.fraRC.Visible = False
                frmDocker.fraRN.Visible = False
                frmDocker.fraRU.Visible = False
                frmDocker.fraSE.Visible = False
                frmDocker.fraSG.Visible = False
                frmDocker.fraSK.Visible = False
                frmDocker.fraSL.Visible = False
                frmDocker.fraSS.Visible = False
                frmDocker.fraSV.Visible = False
                frmDocker.fraSQ.Visible = False
                frmDocker.fraSZ.Visible = False
                frmDocker.fraTEChange.Visible = False
        End Select

        ' Each case sizes the form from its own frame, moves the frame to p and makes it visible.
        ' Id 1073 has no case here, so frmDockerOB is shown with all its frames hidden.
        Select Case glCurrUserTool
            Case 2214
                frmDockerOB.Height = frmDockerOB.fraSF.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraSF.Width + iWTemp
                frmDockerOB.fraSF.Location = p
                frmDockerOB.fraSF.Visible = True

            Case 2228
                frmDockerOB.Height = frmDockerOB.fraSY.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraSY.Width + iWTemp
                frmDockerOB.fraSY.Location = p
                frmDockerOB.fraSY.Visible = True

            Case 2215
                frmDocker.Height = frmDocker.fraSG.Height + iTemp
                frmDocker.Width = frmDocker.fraSG.Width + iWTemp
                frmDocker.fraSG.Location = p
                frmDocker.fraSG.Visible = True

            Case 2218
                frmDocker.Height = frmDocker.fraSK.Height + iTemp
                frmDocker.Width = frmDocker.fraSK.Width + iWTemp
                frmDocker.fraSK.Location = p
                frmDocker.fraSK.Visible = True

            Case 2219
                frmDocker.Height = frmDocker.fraSL.Height + iTemp
                frmDocker.Width = frmDocker.fraSL.Width + iWTemp
                frmDocker.fraSL.Location = p
                frmDocker.fraSL.Visible = True

            Case 2223
                frmDocker.Height = frmDocker.fraSS.Height + iTemp
                frmDocker.Width = frmDocker.fraSS.Width + iWTemp
                frmDocker.fraSS.Location = p
                frmDocker.fraSS.Visible = True

            Case 2226
                frmDocker.Height = frmDocker.fraSV.Height + iTemp
                frmDocker.Width = frmDocker.fraSV.Width + iWTemp
                frmDocker.fraSV.Location = p
                frmDocker.fraSV.Visible = True

            Case 2230
                frmDocker.Height = frmDocker.fraSQ.Height + iTemp
                frmDocker.Width = frmDocker.fraSQ.Width + iWTemp
                frmDocker.fraSQ.Location = p
                frmDocker.fraSQ.Visible = True

            Case 2229
                frmDocker.Height = frmDocker.fraSZ.Height + iTemp
                frmDocker.Width = frmDocker.fraSZ.Width + iWTemp
                frmDocker.fraSZ.Location = p
                frmDocker.fraSZ.Visible = True

            Case 2032
                frmDockerOB.Height = frmDockerOB.fraCH.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraCH.Width + iWTemp
                frmDockerOB.fraCH.Location = p
                frmDockerOB.fraCH.Visible = True

            Case 2035
                frmDocker.Height = frmDocker.fraCO.Height + iTemp
                frmDocker.Width = frmDocker.fraCO.Width + iWTemp
                frmDocker.fraCO.Location = p
                frmDocker.fraCO.Visible = True

            Case 2053
                frmDocker.Height = frmDocker.fraDT.Height + iTemp
                frmDocker.Width = frmDocker.fraDT.Width + iWTemp
                frmDocker.fraDT.Location = p
                frmDocker.fraDT.Visible = True

            Case 2082
                frmDocker.Height = frmDocker.fraFD.Height + iTemp
                frmDocker.Width = frmDocker.fraFD.Width + iWTemp
                frmDocker.fraFD.Location = p
                frmDocker.fraFD.Visible = True

            Case 1062
                frmDocker.Height = frmDocker.fraFI.Height + iTemp
                frmDocker.Width = frmDocker.fraFI.Width + iWTemp
                frmDocker.fraFI.Location = p
                frmDocker.fraFI.Visible = True

            Case 2087
                frmDocker.Height = frmDocker.fraFP.Height + iTemp
                frmDocker.Width = frmDocker.fraFP.Width + iWTemp
                frmDocker.fraFP.Location = p
                frmDocker.fraFP.Visible = True

            Case 2091
                frmDocker.Height = frmDocker.fraFT.Height + iTemp
                frmDocker.Width = frmDocker.fraFT.Width + iWTemp
                frmDocker.fraFT.Location = p
                frmDocker.fraFT.Visible = True

            Case 1063
                frmDocker.Height = frmDocker.fraGR.Height + iTemp
                frmDocker.Width = frmDocker.fraGR.Width + iWTemp
                frmDocker.fraGR.Location = p
                frmDocker.fraGR.Visible = True

            Case 2121                               ' fraLP
                frmDocker.Height = frmDocker.fraLP.Height + iTemp
                frmDocker.Width = frmDocker.fraLP.Width + iWTemp
                frmDocker.fraLP.Location = p
                frmDocker.fraLP.Visible = True
                ' Locate Point prefills its distance box with the last distance used, taken from
                ' gdPrevLocateDist.
                frmDocker.txtLP0.Text = gdPrevLocateDist

            Case 2131                               ' fraMD
                frmDocker.Height = frmDocker.fraMD.Height + iTemp
                frmDocker.Width = frmDocker.fraMD.Width + iWTemp
                frmDocker.fraMD.Location = p
                frmDocker.fraMD.Visible = True

            Case 2137                               ' fraMT
                frmDocker.Height = frmDocker.fraMT.Height + iTemp
                frmDocker.Width = frmDocker.fraMT.Width + iWTemp
                frmDocker.fraMT.Location = p
                frmDocker.fraMT.Visible = True

            Case 2160
                frmDocker.Height = frmDocker.fraOF.Height + iTemp
                frmDocker.Width = frmDocker.fraOF.Width + iWTemp
                frmDocker.fraOF.Location = p
                frmDocker.fraOF.Visible = True
                ' Offset prefills its distance box from gdPrevOffsetDist in the same way.
                frmDocker.txtOF.Text = gdPrevOffsetDist

            Case 2190
                frmDocker.Height = frmDocker.fraRA.Height + iTemp
                frmDocker.Width = frmDocker.fraRA.Width + iWTemp
                frmDocker.fraRA.Location = p
                frmDocker.fraRA.Visible = True

            Case 2041
                frmDocker.Height = frmDocker.fraRC.Height + iTemp
                frmDocker.Width = frmDocker.fraRC.Width + iWTemp
                frmDocker.fraRC.Location = p
                frmDocker.fraRC.Visible = True

            Case 2195
                frmDocker.Height = frmDocker.fraRN.Height + iTemp
                frmDocker.Width = frmDocker.fraRN.Width + iWTemp
                frmDocker.fraRN.Location = p
                frmDocker.fraRN.Visible = True

            Case 2198                               ' fraRU
                frmDocker.Height = frmDocker.fraRU.Height + iTemp
                frmDocker.Width = frmDocker.fraRU.Width + iWTemp
                frmDocker.fraRU.Location = p
                frmDocker.fraRU.Visible = True

            Case 1048
                frmDocker.Height = frmDocker.fraTEChange.Height + iTemp
                frmDocker.Width = frmDocker.fraTEChange.Width + iWTemp
                frmDocker.fraTEChange.Location = p
                frmDocker.fraTEChange.Visible = True

            Case 1056
                frmDockerOB.Height = frmDockerOB.fraNameGroup.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraNameGroup.Width + iWTemp
                frmDockerOB.fraNameGroup.Location = p
                frmDockerOB.fraNameGroup.Visible = True

            Case 2150
                frmDockerOB.Height = frmDockerOB.fraNT.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraNT.Width + iWTemp
                frmDockerOB.fraNT.Location = p
                ' Notch depth and width both default to 0.25 times udtGlobal.dUnits, so with
                ' dUnits of 1 both boxes read 0.25. They are reset each time the panel opens
                ' rather than kept from the last notch.
                frmDockerOB.txtNTDepth.Text = (0.25 * udtGlobal.dUnits).ToString()
                frmDockerOB.txtNTWidth.Text = (0.25 * udtGlobal.dUnits).ToString()
                frmDockerOB.fraNT.Visible = True

            Case 2162
                frmDockerOB.Height = frmDockerOB.fraOM.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraOM.Width + iWTemp
                frmDockerOB.fraOM.Location = p
                frmDockerOB.fraOM.Visible = True

            Case 2164
                frmDockerOB.Height = frmDockerOB.fraOP.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraOP.Width + iWTemp
                frmDockerOB.fraOP.Location = p
                frmDockerOB.fraOP.Visible = True

            Case 2182
                frmDockerOB.Height = frmDockerOB.fraPS.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraPS.Width + iWTemp
                frmDockerOB.fraPS.Location = p
                frmDockerOB.fraPS.Visible = True
                ' The symbol list is loaded after the frame has been made visible.
                LoadSymbols()

            Case 2193
                ' This frame uses a fixed padding of 45 and 25, so the Metropolis allowance in
                ' iTemp and iWTemp does not apply to it.
                frmDockerOB.Height = frmDockerOB.fraRL.Height + 45
                frmDockerOB.Width = frmDockerOB.fraRL.Width + 25
                frmDockerOB.fraRL.Location = p
                frmDockerOB.fraRL.Visible = True

            Case 1067
                frmDockerOB.Height = frmDockerOB.fraSymSelect.Height + iTemp
                frmDockerOB.Width = frmDockerOB.fraSymSelect.Width + iWTemp
                frmDockerOB.fraSymSelect.Location = p
                frmDockerOB.fraSymSelect.Visible = True

        End Select


        ' The form is shown only after its size and frame are set, so it opens at its final size.
        Select Case glCurrUserTool
            Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228
                frmDockerOB.Show()
            Case Else
                frmDocker.Show()
        End Select


    End Sub

    '****************************************************************************
    ' CloseDocker
    '
    ' 09-07-05

    '****************************************************************************
    Friend Sub CloseDocker()
        ' Any exception is passed with this method's name to GeneralErrorNoDialog. The steps after
        ' the failing one are skipped, so the form may stay open and glCurrUserTool may stay
        ' unchanged.
        Try

            gbShowDocker = False                    ' Set dock/undock toggle


            ' The pending command and any partly drawn tool are cleared before the docker goes
            ' away, so the CAD control is not left in the middle of a tool.
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()                  ' Clear partial tool
            gActiveCAD.RedrawTool()
            gsCmdLine = ""                          ' Clear current command text

            ' Reset the command text display
            lblCmd.Text = ""                        ' Reset Command Displayed on 3, when closing docker or databar
            ' The selection filter is switched off, and the view is redrawn a second time after
            ' that change.
            gActiveCAD.SetSelectionFilterActive(False)

            gActiveCAD.RedrawTool()

            ' Update the form location registry setting
            Select Case glCurrUserTool
                ' The location is copied while the form still exists, before the Dispose below.
                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228
                    udtFormSettings.formDockerPt = frmDockerOB.Location
                Case Else
                    udtFormSettings.formDockerPt = frmDocker.Location
            End Select

            Select Case glCurrUserTool
                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228
                    ' Both forms are disposed here but not set to Nothing.
                    frmDockerOB.Dispose()
                Case Else
                    frmDocker.Dispose()
            End Select

            ' These ids also abort the CAD operation. Every id except 2182 moves into
            ' glPrevUserTool and clears glCurrUserTool, which ends the tool for the event handlers
            ' in this module.
            Select Case glCurrUserTool
                Case 2053, 2082, 2121, 2131, 2150, 2223, 2226, 2240, 2241, 2243
                    gActiveCAD.AbortOperation()
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                Case 2182
                    ' Symbols keeps glCurrUserTool at 2182 and instead resets the current layer
                    ' and color to Obj.Layer and Obj.Color.
                    gActiveCAD.SetLayer(-1, Obj.Layer)
                    gActiveCAD.SetColor(-1, Obj.Color)
                Case Else
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
            End Select

            ' Write the registry settings again
            UpdateMTFSettings()                      ' Update the tool settings
            ' Settings are written only when the close gets this far; an exception in an earlier
            ' step skips both calls.
            UpdateSettings()                        ' Update the common settings

            gbShowDocker = False                    ' Set the flag

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates lblCmd with the next-step prompt for the active user tool, based on the CAD tool
    ''' state (1 after the first point, 2 after the second). Tools or states that are not listed
    ''' leave the prompt as it was.
    ''' </summary>
    Friend Sub CADNewMessage()

        Dim lCurToolID As Long
        Dim lCurToolState As Long

        ' gbSelectFlag suppresses exactly one update: it is cleared and the method returns, so the
        ' next message is handled normally. CADToolComplete consumes the same flag, so whichever
        ' method runs first clears it.
        If gbSelectFlag = True Then
            gbSelectFlag = False
            Exit Sub
        End If

        lCurToolID = gActiveCAD.GetCurrentToolId()
        lCurToolState = gActiveCAD.GetCurrentToolState()

        ' When glCurrZoomTool holds 2273 and the tool state is 1, the resource string prompt
        ' replaces any per-tool prompt and the method returns early.
        If glCurrZoomTool = 2273 Then
            If lCurToolState = 1 Then
                lblCmd.Text = My.Resources.str1601
                Exit Sub
            End If
        End If

        Select Case glCurrUserTool

            Case 2004        ' Arc
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Arc (AR): CLICK or SNAP to place the end point of the arc."
                    Case 2
                        lblCmd.Text = "Arc (AR): CLICK or SNAP to place the mid point of the arc."
                End Select

            ' The prompt for 2035 is the Copy Objects text, and ShowDocker likewise maps 2035 to
            ' fraCO.
            Case 2035        ' Line Offset
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Copy Objects (CO): CLICK or SNAP to place the end point for offset of copy."
                End Select

            Case 2110              ' intersect
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Intersect (IN): CLICK or SNAP to a point on target object."
                End Select

            Case 2120       ' line
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Line: CLICK, SNAP, OR ENTER distance to place second point."
                End Select

            Case 2133       ' mirror                   ' Mirror Tool 2133
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Mirror: CLICK or SNAP to the second point of the mirror line."
                End Select

            Case 2135        ' move point
                Select Case lCurToolState
                    Case 1
                        lblCmd.Text = "Move Point (MP): CLICK on the object containing the point to be moved."
                    Case 2
                        lblCmd.Text = "Move Point (MP): CLICK or SNAP to set the new location for the point."
                End Select

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Handles completion of the CAD command CmdID. It tags new arcs and lines with piece and size
    ''' data, clears the zoom prompt, and closes the docker for tools that end on completion.
    ''' </summary>
    Friend Sub CADToolComplete(ByVal CmdID As Long)

        Dim retEnteredHandle As Boolean
        Dim lHandle As Long = -1
        Dim lNum As Long

        Select Case glCurrUserTool

            Case 2004, 2120

                ' Last fetches the handle of the most recent entity, which is then made current
                ' before XData is written to it. If Last finds nothing, lHandle stays -1.
                retEnteredHandle = gActiveCAD.Last(lHandle)
                retEnteredHandle = gActiveCAD.SetCurrentEntity(lHandle)

                ' Because & binds looser than +, this is (piece + 10) & (50 + size) joined as
                ' text. Piece 3 and size 2 give "13" & "52" = 1352, while a piece number of 90 or
                ' more makes the first part three digits, so 90 with size 2 gives 10052.
                lNum = CType(giEditPieceNum + 10 & 50 + giEditSizeLayer, Long) ' piece# + 10 followed by 50 + size#

                ' Slot 0 gets the combined number and slot 4 the size code alone, which is 52 in
                ' the example above.
                retEnteredHandle = gActiveCAD.SetXData(lHandle, 0, lNum)
                retEnteredHandle = gActiveCAD.SetXData(lHandle, 4, 50 + giEditSizeLayer)
            Case Else
        End Select

        ' The tagging above runs even when these flags end the method early.
        If gbDockerSelect Then Exit Sub
        If gbSelectFlag = True Then
            gbSelectFlag = False
            Exit Sub
        End If

        ' A completion of zoom tool 2273 clears the zoom prompt set in CADNewMessage and resets
        ' glCurrZoomTool to 0.
        If glCurrZoomTool = 2273 Then
            If CmdID = glCurrZoomTool Then
                lblCmd.Text = ""
                glCurrZoomTool = 0
            End If
        End If

        Select Case glCurrUserTool
            ' Notches, Symbols, Rotate and tool 2229 keep their panel open when a tool completes.
            ' Every other tool closes its docker form once the completed command matches glToolID.
            Case 2150, 2182, 2190, 2229

            Case Else
                ' Only a completion that matches glToolID closes the panel; other commands
                ' finishing mid-tool leave it open.
                If CmdID = glToolID Then
                    Select Case glCurrUserTool
                        Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228
                            ' frmDockerOB is disposed but keeps its reference, while frmDocker is
                            ' disposed and also set to Nothing.
                            frmDockerOB.Dispose()
                        Case Else
                            frmDocker.Dispose()
                            frmDocker = Nothing
                    End Select
                    lblCmd.Text = ""
                    gActiveCAD.RedrawTool()
                    ' glCurrUserTool moves to glPrevUserTool and is then cleared, so later mouse
                    ' events in CADMouseDown fall to Case Else until a new tool is chosen.
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                End If
        End Select

    End Sub

End Module
