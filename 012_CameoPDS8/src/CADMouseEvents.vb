''' <summary>
''' Runs the drawing tools of a CAD control: most clicks advance a per-tool counter in glClickCount
''' and store the point in shared globals. At the tool's last step the click breaks, mirrors, aligns
''' or selects entities, or opens a docker form. The tool number in glCurrUserTool picks the click
''' handling and also which of frmDocker, frmDockerOB or frmDockerMS ShowDocker sizes and shows.
''' CADNewMessage sets the prompt from the control's tool state, CADToolComplete tidies up after a
''' finished command, and CloseDocker saves the docker position, disposes the form and clears the
''' tool. The tool-number groups that choose a form recur across methods and must match.
''' </summary>
Module CADMouseEvents

    ''' <summary>
    ''' Holds the text of the message box shown when tool 2133 is clicked on a symbol; the module
    ''' only assigns it there, just before passing it to CustomBox.
    ''' </summary>
    Private sMsg As String

    '   To handle a Mouse Down event on the control ... In other words,
    '       to clicking of the mouse...
    '               Arguments - X, Y values of pointer location
    '                         - Arguments are passed ByRef to allow
    '                           for limit to 1-inch grid...
    '
    Friend Sub CADMouseDown(ByVal X As Double, ByRef Y As Double)

        ' Dispatches one click on glCurrUserTool. Most tools are small state machines on the
        ' shared glClickCount: a click in state n stores the point in a global (gdpP0..gdpP4 or
        ' gdpAlignPt0..3), moves to state n+1 and sets lblCmd for the next click. The tool's last
        ' click runs the operation, and a further click usually zeroes glClickCount and glToolID.
        ' A tool number with no Case here is ignored.
        Dim udtP0 As Point2d
        Dim udtP1 As Point2d
        Dim lLastError As Long = -1
        Dim bRetCode As Boolean
        Dim lEntKey As Long
        Dim lBasekey As Long
        Dim lCount As Long
        Dim lKind As Long
        Dim udtN0 As Point2d
        Dim udtN1 As Point2d
        Dim pt As System.Drawing.Point
        pt = New System.Drawing.Point()
        ' Padding added to a frame's size when this method sizes frmDocker around fraSE for tools
        ' 2053, 2223 and 2226. It is 35 high by 25 wide, or 85 by 50 with the Metropolis skin.
        ' ShowDocker uses its own, smaller Metropolis padding of 75 by 40.
        Dim heightAdd As Integer = 35
        Dim widthAdd As Integer = 25
        Dim skinNme = udtGlobal.SkinName
        Select Case skinNme
            Case "Metropolis"
                heightAdd += 50
                widthAdd += 25
        End Select

        ' Offset given to the frame placed inside the docker form, so the frame sits 4 pixels in
        ' from the top-left corner of its container.
        pt.X = 4 : pt.Y = 4

        ' Any exception in the tool handling is caught below and logged without a dialog under
        ' this method's name, so a failing click leaves glClickCount and the point globals at
        ' whatever values they reached.
        Try
            '========================================================================
            ' Record gdpP0
            ' 3/20/07 - Migration
            ' remove AbortOperation as this will also undue a Cut paste of a pattern
            ' is only required when coming out of an outstanding tool
            '========================================================================
            Select Case glCurrUserTool

                ' A single click records the point and opens the docker; glClickCount is neither
                ' read nor changed, so every click repeats this. ShowDocker shows frmDockerOB with
                ' its fraNameGroup frame for this tool.
                Case 1056

                    '   Store first point
                    '
                    gdpP0.X = X
                    gdpP0.Y = Y
                    ShowDocker()

                ' A four-click tool: the first click selects the object nearest the point, and the
                ' second and third give the two points passed to MirrorSelectedBP. The fourth
                ' click triggers the mirror followed by TrueDart; its own point is stored in gdpP3
                ' but is not passed to either call here.
                Case 2240
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call BreakLine Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        ' Selecting on the first click is what lets the fourth click's
                        ' IsAnythingSelected test succeed. If nothing was picked up, the fourth
                        ' click only stores its point and resets the counter.
                        SelectObjectBP(gdpP0)
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str1402


                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glClickCount = 2

                        lblCmd.Text = My.Resources.str1403
                    ElseIf (glClickCount = 2) Then
                        '   third point
                        gdpP2.X = X
                        gdpP2.Y = Y
                        glClickCount = 3
                        lblCmd.Text = My.Resources.str1404

                    ElseIf (glClickCount = 3) Then
                        '   third point
                        gdpP3.X = X
                        gdpP3.Y = Y

                        '   Select the object that was nearest the mouse click.
                        If (gActiveCAD.IsAnythingSelected() = True) Then

                            ' The mirror runs only while something is still selected. Last then
                            ' puts a handle in glEHandle0 and, when it returns True, vertex 0 of
                            ' that entity replaces gdpP0, overwriting the first click's point.
                            MirrorSelectedBP(gdpP1, gdpP2, True)
                            bRetCode = gActiveCAD.Last(glEHandle0)
                            If (bRetCode) Then GetPointBP(glEHandle0, 0, gdpP0)

                            '   CASE 1 - No Break but selected segment has a zero datum entry
                            'this is because gdp0 became a zero datum because it mirrored 
                            'across gdp1
                            'mates to the entry with zero datum after mirror not done
                            If ((Math.Round(gdpP0.X, 3) = Math.Round(gdpP1.X, 3)) And
                                (Math.Round(gdpP0.Y, 3) = Math.Round(gdpP1.Y, 3))) Then
                                ' The test above rounds both coordinates to 3 decimals, so vertex
                                ' 0 counts as lying on gdpP1 when it is within rounding of it:
                                ' 2.0004 and 2.0001 both round to 2.0 and match. In that case
                                ' vertex 1 is read into gdpP0 instead, so gdpP0 ends up at the
                                ' entity's other vertex.
                                GetPointBP(glEHandle0, 1, gdpP0)
                            End If
                            'mates to the last test
                            bRetCode = gActiveCAD.SetSelected(glEHandle0, True)

                            ' The entity is reselected before this check so that TrueDart runs
                            ' with it selected. The counter is reset after the If either way, so
                            ' the next click starts the tool again from its first point.
                            If (gActiveCAD.IsAnythingSelected() = True) Then
                                TrueDart()

                            End If
                        End If

                        glClickCount = 0

                    End If

                ' Only the first click is handled: it stores the point, opens frmTextEditor and
                ' clears the prompt. With the counter left at 1, later clicks match no branch
                ' until something else resets glClickCount.
                Case 2241
                    '   Store first point
                    '
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y
                        frmTextEditor.Show()
                        glClickCount = 1

                        lblCmd.Text = ""

                    End If
                ' The first click stores the point, puts the handle of the first selected entity
                ' into glEHandle0 and opens the docker, which shows fraSQ for this tool. A second
                ' click cancels by zeroing the counter and glToolID; the docker is left open.
                Case 2230
                    '   First Point
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y

                        '   Initiates interactive selection
                        bRetCode = gActiveCAD.FirstSelected(glEHandle0)

                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1301
                        ShowDocker()

                    ElseIf (glClickCount = 1) Then
                        '   Cancel tool
                        glClickCount = 0
                        glToolID = 0
                    End If

                ' Two clicks give the points for AlignSelectedBP, and a third click resets the
                ' tool. The alignment and redraw both happen on the second click.
                Case 2002
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call MirrorSelected Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpAlignPt0.X = X
                        gdpAlignPt0.Y = Y
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str106

                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpAlignPt1.X = X
                        gdpAlignPt1.Y = Y
                        glClickCount = 2

                        ' The reference pair passed as the third and fourth arguments is the first
                        ' click plus a point one unit to its left, so it is always a horizontal
                        ' segment. A first click at (3, 7) gives gdpAlignPt3 = (2, 7).
                        gdpAlignPt3.X = gdpAlignPt0.X - 1
                        gdpAlignPt3.Y = gdpAlignPt0.Y
                        AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt0, gdpAlignPt3)
                        ' These globals record that an alignment was done and by which tool. Tools
                        ' 2002 and 2003 set both here, while tool 2001 sets neither and gets
                        ' gbUnAlignSelected from CADToolComplete instead.
                        gbUnAlignSelected = True
                        glPrevAlignTool = 2002

                        gActiveCAD.RedrawTool()

                    ElseIf (glClickCount = 2) Then

                        glClickCount = 0
                        glToolID = 0
                    End If

                ' Four clicks give two point pairs, which are passed in click order to
                ' AlignSelectedBP on the fourth click. A fifth click resets glClickCount and
                ' glToolID.
                Case 2001
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call MirrorSelected Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpAlignPt0.X = X
                        gdpAlignPt0.Y = Y
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str102

                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpAlignPt1.X = X
                        gdpAlignPt1.Y = Y
                        glClickCount = 2

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str103

                    ElseIf (glClickCount = 2) Then
                        '   third pt 
                        gdpAlignPt2.X = X
                        gdpAlignPt2.Y = Y
                        glClickCount = 3

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str104

                    ElseIf (glClickCount = 3) Then
                        '   Fourth point
                        gdpAlignPt3.X = X
                        gdpAlignPt3.Y = Y
                        glClickCount = 4

                        'DirectNudge AlignSelection on the Mirror line
                        AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt2, gdpAlignPt3)

                        gActiveCAD.RedrawTool()

                    ElseIf (glClickCount = 4) Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                ' Works like tool 2002, but the reference pair is vertical: gdpAlignPt3 is one
                ' unit above the first click, so (3, 7) gives (3, 8). The second click aligns and
                ' redraws before the counter moves to 2, and a third click resets the tool.
                Case 2003
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call MirrorSelected Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpAlignPt0.X = X
                        gdpAlignPt0.Y = Y
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str108

                    ElseIf (glClickCount = 1) Then

                        gdpAlignPt1.X = X
                        gdpAlignPt1.Y = Y
                        gdpAlignPt3.X = gdpAlignPt0.X
                        gdpAlignPt3.Y = gdpAlignPt0.Y + 1
                        AlignSelectedBP(gdpAlignPt0, gdpAlignPt1, gdpAlignPt0, gdpAlignPt3)
                        gbUnAlignSelected = True
                        glPrevAlignTool = 2003
                        'DirectNudge AlignSelection on the Mirror line

                        gActiveCAD.RedrawTool()
                        glClickCount = 2

                    ElseIf (glClickCount = 2) Then
                        glClickCount = 0
                        glToolID = 0

                    End If

                ' A four-click tool. The first click breaks lines and rectangles near the point
                ' and the second adds a line from the first point to it. The third and fourth only
                ' store points and update the prompt, and the fourth also opens frmDocker on fraSE
                ' directly rather than through ShowDocker. A fifth click resets the counter and
                ' glToolID.
                Case 2053
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call BreakLineSegment  Function - stand alone

                    If (glClickCount = 0) Then
                        '===================================================================================================
                        ' USER Left-mouse clicks on the location of an object vertex. After a Break Line the return back
                        ' to the window is slow as the PDS code is very inefficient.
                        '===================================================================================================
                        gdpP0.X = X
                        gdpP0.Y = Y

                        ' glEHandle0 and lKind come from the entity found at the click, but the
                        ' breaking below works from the crossing selection, not from that handle.
                        glEHandle0 = FindEntityBP(gdpP0)
                        lKind = gActiveCAD.GetKind(glEHandle0)
                        If Not (lKind = OBJECT_LINE) Or Not (lKind = OBJECT_RECT) Then
                            '   Break all  entities at gdpP0                                                  
                            udtP0.X = gdpP0.X - 1
                            udtP0.Y = gdpP0.Y - 1
                            udtP1.X = gdpP0.X + 1
                            udtP1.Y = gdpP0.Y + 1
                            SelectCrossingBP(udtP0, udtP1)
                        End If


                        bRetCode = gActiveCAD.First(lEntKey)
                        ' Walks the current selection; only lines and rectangles are broken, each
                        ' with both break points at the click, and other selected kinds are not
                        ' broken here. The selection is cleared after the loop so the next click
                        ' starts with nothing selected.
                        bRetCode = gActiveCAD.FirstSelected(lEntKey)
                        Do While bRetCode
                            'fixes for selected pleats when breaking to prevent the corners from breaking.
                            'but allows splitbox and etc to break selected pleats

                            lKind = gActiveCAD.GetKind(lEntKey)
                            If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then
                                bRetCode = BreakEntityBP(lEntKey, gdpP0, gdpP0)
                            End If

                            bRetCode = gActiveCAD.NextSelected(lEntKey)
                        Loop
                        bRetCode = gActiveCAD.DeSelectAll()
                        glClickCount = 1

                        '   Set prompt to ask for next point

                        lblCmd.Text = My.Resources.str401


                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glClickCount = 2
                        lblCmd.Text = My.Resources.str402

                        ' AddLineBP runs on the second click, drawing from the first click's
                        ' point, which was also the break point, to this one.
                        AddLineBP(gdpP0, gdpP1)
                    ElseIf (glClickCount = 2) Then
                        '   third point
                        gdpP2.X = X
                        gdpP2.Y = Y
                        glClickCount = 3
                        lblCmd.Text = My.Resources.str403

                    ElseIf (glClickCount = 3) Then
                        '   third point
                        gdpP3.X = X
                        gdpP3.Y = Y
                        lblCmd.Text = My.Resources.str404

                        ' Sizes frmDocker around fraSE with this method's padding, places the
                        ' frame at (4, 4) and shows the form. This path does not go through
                        ' ShowDocker, so no other frame is hidden first. Unlike tools 2223 and
                        ' 2226, the form title is not set here.
                        frmDocker.Height = frmDocker.fraSE.Height + heightAdd
                        frmDocker.Width = frmDocker.fraSE.Width + widthAdd
                        frmDocker.fraSE.Location = pt
                        frmDocker.fraSE.Visible = True
                        frmDocker.Show()
                        glClickCount = 4

                    ElseIf (glClickCount = 4) Then
                        glClickCount = 0
                        glToolID = 0

                    End If
                    ' Runs after every click of this tool, whatever state the click ended in, so
                    ' breaks, the new line or a reset are redrawn at once.
                    gActiveCAD.RedrawTool()

                ' Three clicks each store a point and look up the entity under it into glEHandle0,
                ' glEHandle1 and glEHandle2. The third click opens the docker (fraFD for this
                ' tool) and sets the counter straight back to 0 after a brief 3. A further click
                ' therefore starts a new first point, and glToolID is kept.
                Case 2082
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call Stretch Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        glEHandle0 = FindEntityBP(gdpP0)

                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str451

                    ElseIf (glClickCount = 1) Then
                        '   Select first point
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glEHandle1 = FindEntityBP(gdpP1)
                        glClickCount = 2

                        lblCmd.Text = My.Resources.str452

                    ElseIf (glClickCount = 2) Then
                        '   Display Span dialog box
                        '       Call Span Function
                        gdpP2.X = X
                        gdpP2.Y = Y
                        glEHandle2 = FindEntityBP(gdpP2)
                        glClickCount = 3
                        lblCmd.Text = My.Resources.str453
                        ShowDocker()
                        glClickCount = 0

                    End If


                ' The first click stores the point, takes the first selected entity into
                ' glEHandle0 and opens the docker, which for this tool shows fraLP preloaded with
                ' gdPrevLocateDist. The second click resets the tool without closing the docker.
                Case 2121
                    '	Store first point
                    '     Call GetPrimaryRefPtBF;

                    If (glClickCount = 0) Then
                        '	First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        bRetCode = gActiveCAD.FirstSelected(glEHandle0)
                        glClickCount = 1

                        '	Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str712

                        '	Show view/edit Docker Window
                        ShowDocker()

                    ElseIf (glClickCount = 1) Then

                        glClickCount = 0

                        glToolID = 0
                    End If

                ' Four clicks: the first three store points and the entity under each into
                ' glEHandle0..2. The fourth stores gdpP3, opens the docker (fraMD) and resets the
                ' counter to 0 so the sequence can run again.
                Case 2131
                    '	Store first point

                    If (glClickCount = 0) Then
                        '	First point
                        gdpP0.X = X
                        gdpP0.Y = Y

                        glEHandle0 = FindEntityBP(gdpP0)

                        glClickCount = 1
                        lblCmd.Text = My.Resources.str801

                    ElseIf (glClickCount = 1) Then
                        gdpP1.X = X
                        gdpP1.Y = Y

                        glEHandle1 = FindEntityBP(gdpP1)

                        glClickCount = 2
                        lblCmd.Text = My.Resources.str802

                    ElseIf (glClickCount = 2) Then
                        gdpP2.X = X
                        gdpP2.Y = Y

                        glEHandle2 = FindEntityBP(gdpP2)

                        glClickCount = 3
                        lblCmd.Text = My.Resources.str803

                    ElseIf (glClickCount = 3) Then
                        gdpP3.X = X
                        gdpP3.Y = Y

                        lblCmd.Text = My.Resources.str804
                        ShowDocker()
                        glClickCount = 0

                    End If

                ' One click acts on the entity under the point. A symbol is refused with a message
                ' and the tool is cancelled; Exit Sub leaves from inside the Try, so nothing else
                ' runs. Otherwise the entity's vertices 0 and 1 are read, the entity is marked
                ' erased, and those two points go to MirrorSelectedBP with the flag True. The
                ' second click resets the tool.
                Case 2133
                    '	Store first point
                    '     Call Mirror

                    If (glClickCount = 0) Then
                        '	First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        glEHandle0 = FindEntityBP(gdpP0)

                        lKind = gActiveCAD.GetKind(glEHandle0)
                        If (lKind = OBJECT_SYMBOL) Then
                            sMsg = "Please ungroup selected objects before mirroring."
                            CustomBox(sMsg, 1)
                            glClickCount = 0
                            glToolID = 0
                            Exit Sub
                        End If

                        GetPointBP(glEHandle0, 0, udtN0)
                        GetPointBP(glEHandle0, 1, udtN1)
                        bRetCode = gActiveCAD.SetErased(glEHandle0, True)
                        MirrorSelectedBP(udtN0, udtN1, True)
                        glClickCount = 1

                        ' The selection is cleared before the redraw, so nothing is left selected
                        ' once the mirror is done.
                        bRetCode = gActiveCAD.DeSelectAll()
                        gActiveCAD.RedrawTool()

                    ElseIf (glClickCount = 1) Then

                        glClickCount = 0
                        glToolID = 0
                    End If

                ' The first click stores the point, takes the first selected entity into
                ' glEHandle0 and opens frmDockerOB on fraNT, whose depth and width boxes
                ' ShowDocker fills with defaults. A second click resets the tool.
                Case 2150
                    '	Store first point
                    '     Call Erase
                    If (glClickCount = 0) Then
                        '	First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        bRetCode = gActiveCAD.FirstSelected(glEHandle0)

                        glClickCount = 1
                        lblCmd.Text = My.Resources.str910
                        ShowDocker()

                    ElseIf (glClickCount = 1) Then

                        glClickCount = 0
                        glToolID = 0
                    End If

                ' The first click looks up the entity at the point, clears the selection, calls
                ' DrawSymbols and redraws. The second click only zeroes the counter and leaves
                ' glToolID unchanged.
                Case 2182
                    '   Single Click event for selection of a symbol
                    '   must be selected in the Symbol Manager under 
                    '   the Insert Tab in PDS in order to place it.
                    If (glClickCount = 0) Then
                        gdpP0.X = X
                        gdpP0.Y = Y

                        glEHandle0 = FindEntityBP(gdpP0)
                        bRetCode = gActiveCAD.DeSelectAll()

                        DrawSymbols()
                        gActiveCAD.RedrawTool()
                        glClickCount = 1
                        lblCmd.Text = ""

                    ElseIf (glClickCount = 1) Then

                        glClickCount = 0
                    End If

                ' One click stores the point and opens the docker on fraRA; the next click cancels
                ' the tool.
                Case 2190
                    '   FirstPoint
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y

                        '   Initiates interactive selection
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1110
                        ShowDocker()

                    ElseIf (glClickCount = 1) Then
                        '   Cancel tool
                        glClickCount = 0
                        glToolID = 0

                    End If

                ' Two clicks store gdpP0 and gdpP1. The docker (fraRU for this tool) opens only
                ' after the second click, and a third click cancels.
                Case 2198
                    '   FirstPoint
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y

                        '   Initiates interactive selection
                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1113
                    ElseIf glClickCount = 1 Then
                        gdpP1.X = X
                        gdpP1.Y = Y

                        glClickCount = 2

                        lblCmd.Text = My.Resources.str1114
                        ShowDocker()
                    ElseIf (glClickCount = 2) Then
                        '   Cancel tool
                        glClickCount = 0
                        glToolID = 0
                    End If

                ' After the second click both points are held in gdpP0 and gdpP1 when
                ' SnapMidTwoPts is called. No docker is opened for this tool, and a third click
                ' resets it.
                Case 2231
                    '   First Point
                    If glClickCount = 0 Then
                        gdpP0.X = X
                        gdpP0.Y = Y

                        glClickCount = 1
                        lblCmd.Text = My.Resources.str1296

                    ElseIf glClickCount = 1 Then
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glClickCount = 2

                        SnapMidTwoPts()

                    ElseIf (glClickCount = 2) Then
                        '   Cancel tool
                        glClickCount = 0
                        glToolID = 0
                    End If

                ' This tool keeps no click count: each click only reads the control's tool state
                ' and sets the matching prompt, the same two that CADNewMessage uses for this
                ' tool. In any other state the prompt is left unchanged.
                Case 2218
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    lCount = gActiveCAD.GetCurrentToolState()
                    If lCount = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str1236

                    ElseIf lCount = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str1237
                    End If

                ' One click finds the entity under the point and breaks every line and rectangle
                ' near both of its ends, then opens frmDocker on fraSE with its title set. For a
                ' line the two ends are vertices 0 and 1; for a rectangle vertices 0 and 2 are
                ' used. Any other kind skips the breaking but still opens the docker. The second
                ' click resets the tool.
                Case 2223
                    If (glClickCount = 0) Then
                        '===================================================================================================
                        ' break click
                        gdpP0.X = X
                        gdpP0.Y = Y
                        glEHandle0 = FindEntityBP(gdpP0)

                        lKind = gActiveCAD.GetKind(glEHandle0)
                        If (lKind = OBJECT_LINE) Then
                            GetPointBP(glEHandle0, 0, udtN0)
                            GetPointBP(glEHandle0, 1, udtN1)

                            'if user selects a pleat -
                            'select pleat and break selected based on the corners of the PLEAT 
                            udtP0.X = udtN0.X - 1
                            udtP0.Y = udtN0.Y - 1
                            udtP1.X = udtN0.X + 1
                            udtP1.Y = udtN0.Y + 1
                            ' Each end gets its own 2-unit square around the vertex and its own
                            ' crossing selection, so entities meeting the line at either end are
                            ' broken there too. For an end at (5, 5) the square runs from (4, 4)
                            ' to (6, 6).
                            SelectCrossingBP(udtP0, udtP1)
                            bRetCode = gActiveCAD.First(lBasekey)
                            bRetCode = gActiveCAD.FirstSelected(lBasekey)
                            ' lBasekey is the cursor for each walk of the selection. Each selected
                            ' line or rectangle is broken with both break points at the vertex,
                            ' not at the click.
                            Do While bRetCode
                                lKind = gActiveCAD.GetKind(lBasekey)
                                If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then
                                    bRetCode = BreakEntityBP(lBasekey, udtN0, udtN0)
                                End If

                                bRetCode = gActiveCAD.NextSelected(lBasekey)
                            Loop

                            udtP0.X = udtN1.X - 1
                            udtP0.Y = udtN1.Y - 1
                            udtP1.X = udtN1.X + 1
                            udtP1.Y = udtN1.Y + 1
                            SelectCrossingBP(udtP0, udtP1)
                            bRetCode = gActiveCAD.First(lBasekey)
                            bRetCode = gActiveCAD.FirstSelected(lBasekey)
                            Do While bRetCode
                                lKind = gActiveCAD.GetKind(lBasekey)
                                If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then
                                    bRetCode = BreakEntityBP(lBasekey, udtN1, udtN1)
                                End If

                                bRetCode = gActiveCAD.NextSelected(lBasekey)
                            Loop
                        Else
                            If (lKind = OBJECT_RECT) Then
                                ' For a rectangle the second point is vertex 2, not vertex 1; the
                                ' two squares and break loops that follow are the same as in the
                                ' line branch.
                                GetPointBP(glEHandle0, 0, udtN0)
                                GetPointBP(glEHandle0, 2, udtN1)
                                udtP0.X = udtN0.X - 1
                                udtP0.Y = udtN0.Y - 1
                                udtP1.X = udtN0.X + 1
                                udtP1.Y = udtN0.Y + 1
                                SelectCrossingBP(udtP0, udtP1)
                                bRetCode = gActiveCAD.First(lBasekey)
                                bRetCode = gActiveCAD.FirstSelected(lBasekey)
                                Do While bRetCode
                                    lKind = gActiveCAD.GetKind(lBasekey)
                                    If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then
                                        bRetCode = BreakEntityBP(lBasekey, udtN0, udtN0)
                                    End If

                                    bRetCode = gActiveCAD.NextSelected(lBasekey)
                                Loop

                                udtP0.X = udtN1.X - 1
                                udtP0.Y = udtN1.Y - 1
                                udtP1.X = udtN1.X + 1
                                udtP1.Y = udtN1.Y + 1
                                SelectCrossingBP(udtP0, udtP1)
                                bRetCode = gActiveCAD.First(lBasekey)
                                bRetCode = gActiveCAD.FirstSelected(lBasekey)
                                Do While bRetCode
                                    lKind = gActiveCAD.GetKind(lBasekey)
                                    If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then
                                        bRetCode = BreakEntityBP(lBasekey, udtN1, udtN1)
                                    End If

                                    bRetCode = gActiveCAD.NextSelected(lBasekey)
                                Loop
                            End If
                        End If

                        ' The selection is cleared once all breaking is done, so the docker opens
                        ' with nothing selected.
                        bRetCode = gActiveCAD.DeSelectAll()
                        lblCmd.Text = My.Resources.str1251
                        frmDocker.Height = frmDocker.fraSE.Height + heightAdd
                        frmDocker.Width = frmDocker.fraSE.Width + widthAdd
                        frmDocker.fraSE.Location = pt
                        ' Unlike tool 2053, this path also sets the form's title from resources
                        ' before showing fraSE.
                        frmDocker.Text = My.Resources.str11104
                        frmDocker.fraSE.Visible = True
                        frmDocker.Show()
                        glClickCount = 1

                    ElseIf (glClickCount = 1) Then
                        glClickCount = 0
                        glToolID = 0
                    End If

                ' Each of the first two clicks breaks the lines and rectangles found in a
                ' half-unit square around it, tighter than the 2-unit squares of tools 2053 and
                ' 2223. A click at (10, 4) uses (9.75, 3.75) to (10.25, 4.25). After the second
                ' break the docker opens on fraSE, and a third click resets the tool.
                Case 2226
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call BreakLineSegment  Function - stand alone

                    If (glClickCount = 0) Then
                        '===================================================================================================
                        ' User Left-mouse clicks the location of an the vertex of the object to be broken

                        gdpP0.X = X
                        gdpP0.Y = Y

                        udtP0.X = gdpP0.X - 0.25
                        udtP0.Y = gdpP0.Y - 0.25
                        udtP1.X = gdpP0.X + 0.25
                        udtP1.Y = gdpP0.Y + 0.25
                        SelectCrossingBP(udtP0, udtP1)


                        bRetCode = gActiveCAD.First(lEntKey)
                        bRetCode = gActiveCAD.FirstSelected(lEntKey)
                        Do While bRetCode
                            '===================================================================================================
                            ' Fix for selected pleats when breaking to prevent the corners from breaking
                            '  This was not true of the Splitbot or like functions which use BreakEntityBP


                            '   Get the "Kind" of object Line/Rectangle to handle
                            lKind = gActiveCAD.GetKind(lEntKey)

                            '   Break Line if found under mouse click
                            If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then

                                ' Both break-point arguments are the click itself, as in tool
                                ' 2053, rather than an entity vertex as in tool 2223.
                                bRetCode = BreakEntityBP(lEntKey, gdpP0, gdpP0)

                            End If


                            bRetCode = gActiveCAD.NextSelected(lEntKey)
                        Loop
                        bRetCode = gActiveCAD.DeSelectAll()
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str1241


                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpP1.X = X
                        gdpP1.Y = Y

                        udtP0.X = gdpP1.X - 0.25
                        udtP0.Y = gdpP1.Y - 0.25
                        udtP1.X = gdpP1.X + 0.25
                        udtP1.Y = gdpP1.Y + 0.25
                        SelectCrossingBP(udtP0, udtP1)
                        bRetCode = gActiveCAD.First(lEntKey)
                        bRetCode = gActiveCAD.FirstSelected(lEntKey)
                        Do While bRetCode
                            '   Get the "Kind" of object Line/Rectangle to handle
                            lKind = gActiveCAD.GetKind(lEntKey)

                            '   Break Line if found under mouse click
                            If lKind = OBJECT_LINE Or lKind = OBJECT_RECT Then

                                bRetCode = BreakEntityBP(lEntKey, gdpP1, gdpP1)
                            End If


                            bRetCode = gActiveCAD.NextSelected(lEntKey)
                        Loop
                        bRetCode = gActiveCAD.DeSelectAll()

                        lblCmd.Text = My.Resources.str1242

                        frmDocker.Height = frmDocker.fraSE.Height + heightAdd
                        frmDocker.Width = frmDocker.fraSE.Width + widthAdd
                        frmDocker.fraSE.Location = pt
                        frmDocker.Text = My.Resources.str11104

                        frmDocker.fraSE.Visible = True
                        frmDocker.Show()
                        glClickCount = 2

                    ElseIf (glClickCount = 2) Then
                        glClickCount = 0
                        glToolID = 0

                    End If


                ' A five-click tool like 2240 with one more point. The first click selects the
                ' object nearest it, and the second and third give the points passed to
                ' MirrorSelectedBP. The fourth and fifth are stored in gdpP3 and gdpP4, and the
                ' fifth click runs the mirror and TruePleats before resetting the counter.
                Case 2243
                    '   This order should be the same as the order
                    '   specified in the Sub   PromptForMouseInput()

                    '   Store first point
                    '       Call FoldDart() Function

                    If (glClickCount = 0) Then
                        '   First point
                        gdpP0.X = X
                        gdpP0.Y = Y
                        SelectObjectBP(gdpP0)
                        glClickCount = 1

                        '   Set prompt to ask for next point
                        lblCmd.Text = My.Resources.str1411

                    ElseIf (glClickCount = 1) Then
                        '   Second point
                        gdpP1.X = X
                        gdpP1.Y = Y
                        glClickCount = 2

                        lblCmd.Text = My.Resources.str1412

                    ElseIf (glClickCount = 2) Then
                        '   third point
                        gdpP2.X = X
                        gdpP2.Y = Y
                        glClickCount = 3
                        lblCmd.Text = My.Resources.str1413

                    ElseIf (glClickCount = 3) Then
                        '	Fourth point
                        gdpP3.X = X
                        gdpP3.Y = Y
                        glClickCount = 4
                        lblCmd.Text = My.Resources.str1414

                    ElseIf (glClickCount = 4) Then
                        gdpP4.X = X
                        gdpP4.Y = Y

                        '	Select the object that was nearest the mouse click.
                        If (gActiveCAD.IsAnythingSelected() = True) Then

                            MirrorSelectedBP(gdpP1, gdpP2, True)

                            bRetCode = gActiveCAD.Last(glEHandle0)
                            GetPointBP(glEHandle0, 0, gdpP0)
                            ' Unlike tool 2240, this comparison with gdpP1 is exact, without
                            ' rounding. A vertex 0.0001 away therefore does not match, and gdpP0
                            ' keeps vertex 0.
                            If (gdpP0.X = gdpP1.X And gdpP0.Y = gdpP1.Y) Then
                                GetPointBP(glEHandle0, 1, gdpP0)
                            End If
                            bRetCode = gActiveCAD.SetSelected(glEHandle0, True)

                            TruePleats()

                        End If

                        glClickCount = 0

                    End If

            End Select

        Catch ex As Exception
            '8/20/2013 
            Dim errorName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Reflection supplies this method's name, so the log entry names CADMouseDown without
            ' a hard-coded string.
            GeneralErrorNoDialog(errorName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the docker form for glCurrUserTool in three passes over the same tool number. The
    ''' first hides every frame of the form this tool uses, the second sizes the form around the
    ''' tool's one frame and puts that frame at (4, 4), and the third shows the form. The thirteen
    ''' tools listed first go to frmDockerOB, the five listed next to frmDockerMS, and all others to
    ''' frmDocker. A frmDocker tool with no Case of its own gets the form shown with all its listed
    ''' frames hidden.
    ''' </summary>
    Friend Sub ShowDocker()

        Dim pt As System.Drawing.Point
        pt = New System.Drawing.Point()

        ' Form padding around the frame is 35 by 25, or 75 by 40 with the Metropolis skin. A frame
        ' 200 high and 300 wide gives a form of 235 by 325, or 275 by 340 with that skin.
        Dim heightAdd As Integer = 35
        Dim widthAdd As Integer = 25
        Dim skinNme = udtGlobal.SkinName
        Select Case skinNme
            Case "Metropolis"
                heightAdd += 40
                widthAdd += 15
        End Select

        pt.X = 4 : pt.Y = 4

        Select Case glCurrUserTool
            ' Hiding is done per form, so only frames on the form about to be shown are reset;
            ' frames on the other two forms are untouched.
            Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4000, 4004
                frmDockerOB.fraBF.Visible = False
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
                frmDockerOB.fraTF.Visible = False
            Case 2050, 2130, 2136, 2138, 2260
                frmDockerMS.fraMA.Visible = False
                frmDockerMS.fraMS.Visible = False
                frmDockerMS.fraMX.Visible = False
                frmDockerMS.fraUA.Visible = False
                frmDockerMS.fraDC.Visible = False
            Case Else
                '*************************************************************
                ' Turn off all controls in frmDocker
                '*************************************************************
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
        Select Case glCurrUserTool
            Case 2050

                frmDockerMS.Height = frmDockerMS.fraDC.Height + heightAdd
                frmDockerMS.Width = frmDockerMS.fraDC.Width + widthAdd
                frmDockerMS.fraDC.Location = pt
                frmDockerMS.fraDC.Visible = True

            Case 2130

                frmDockerMS.Height = frmDockerMS.fraMA.Height + heightAdd
                frmDockerMS.Width = frmDockerMS.fraMA.Width + widthAdd
                frmDockerMS.fraMA.Location = pt
                frmDockerMS.fraMA.Visible = True

            Case 2136

                frmDockerMS.Height = frmDockerMS.fraMS.Height + heightAdd
                frmDockerMS.Width = frmDockerMS.fraMS.Width + widthAdd
                frmDockerMS.fraMS.Location = pt
                frmDockerMS.fraMS.Visible = True

            Case 2138

                frmDockerMS.Height = frmDockerMS.fraMX.Height + heightAdd
                frmDockerMS.Width = frmDockerMS.fraMX.Width + widthAdd
                frmDockerMS.fraMX.Location = pt
                frmDockerMS.fraMX.Visible = True

            Case 2260

                frmDockerMS.Height = frmDockerMS.fraUA.Height + heightAdd
                frmDockerMS.Width = frmDockerMS.fraUA.Width + widthAdd
                frmDockerMS.fraUA.Location = pt
                frmDockerMS.fraUA.Visible = True

            Case 4004

                frmDockerOB.Height = frmDockerOB.fraBF.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraBF.Width + widthAdd
                frmDockerOB.fraBF.Location = pt
                frmDockerOB.fraBF.Visible = True

            Case 2032

                frmDockerOB.Height = frmDockerOB.fraCH.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraCH.Width + widthAdd
                frmDockerOB.fraCH.Location = pt
                frmDockerOB.fraCH.Visible = True

            Case 1056

                frmDockerOB.Height = frmDockerOB.fraNameGroup.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraNameGroup.Width + widthAdd
                frmDockerOB.fraNameGroup.Location = pt
                frmDockerOB.fraNameGroup.Visible = True

            Case 2150

                ' True dart segment notch settings frame
                frmDockerOB.Height = frmDockerOB.fraNT.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraNT.Width + widthAdd
                frmDockerOB.fraNT.Location = pt
                ' Seeds the notch depth and width with a quarter unit scaled by udtGlobal.dUnits
                ' each time the docker opens for this tool. With dUnits = 4, both boxes read 1.
                frmDockerOB.txtNTDepth.Text = (0.25 * udtGlobal.dUnits).ToString()
                frmDockerOB.txtNTWidth.Text = (0.25 * udtGlobal.dUnits).ToString()
                frmDockerOB.fraNT.Visible = True

            Case 2162

                '   Show Edit Offset Amount ClipLine    fraOM.caption = "Offset Mgmt"
                frmDockerOB.Height = frmDockerOB.fraOM.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraOM.Width + widthAdd
                frmDockerOB.fraOM.Location = pt
                frmDockerOB.fraOM.Visible = True

            Case 2164

                '   Offset Offset Points   fraOP.caption = "Odd Point"
                frmDockerOB.Height = frmDockerOB.fraOP.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraOP.Width + widthAdd
                frmDockerOB.fraOP.Location = pt
                frmDockerOB.fraOP.Visible = True

            Case 2182

                '   fraPS.caption = "Property Settings
                frmDockerOB.Height = frmDockerOB.fraPS.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraPS.Width + widthAdd
                frmDockerOB.fraPS.Location = pt
                frmDockerOB.fraPS.Visible = True

                ' LoadSymbols runs on every call for this tool, after the frame is made visible
                ' and before the form is shown.
                LoadSymbols()

            Case 2193

                '   fraRL.caption = "Related Line"
                frmDockerOB.Height = frmDockerOB.fraRL.Height + 45
                frmDockerOB.Width = frmDockerOB.fraRL.Width + 25
                frmDockerOB.fraRL.Location = pt
                frmDockerOB.fraRL.Visible = True

            Case 2214

                '   fraSF.caption = "Stitch Forms"
                frmDockerOB.Height = frmDockerOB.fraSF.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraSF.Width + widthAdd
                frmDockerOB.fraSF.Location = pt
                frmDockerOB.fraSF.Visible = True

            Case 2228

                '   fraSY.caption = "Symbol Manager"
                frmDockerOB.Height = frmDockerOB.fraSY.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraSY.Width + widthAdd
                frmDockerOB.fraSY.Location = pt
                frmDockerOB.fraSY.Visible = True

            Case 1073

                '   Show Size Manager
                frmDockerOB.Height = frmDockerOB.fraSizeMgr.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraSizeMgr.Width + widthAdd
                frmDockerOB.fraSizeMgr.Location = pt
                ' This is the only frame whose caption ShowDocker sets when it opens.
                frmDockerOB.fraSizeMgr.Text = My.Resources.str11084
                frmDockerOB.fraSizeMgr.Visible = True
            Case 1067

                '   Show Symbol selection
                frmDockerOB.Height = frmDockerOB.fraSymSelect.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraSymSelect.Width + widthAdd
                frmDockerOB.fraSymSelect.Location = pt
                frmDockerOB.fraSymSelect.Visible = True

            Case 4000

                frmDockerOB.Height = frmDockerOB.fraTF.Height + heightAdd
                frmDockerOB.Width = frmDockerOB.fraTF.Width + widthAdd
                frmDockerOB.fraTF.Location = pt
                frmDockerOB.fraTF.Visible = True

            Case 2035

                frmDocker.Height = frmDocker.fraCO.Height + heightAdd
                frmDocker.Width = frmDocker.fraCO.Width + widthAdd
                frmDocker.fraCO.Location = pt
                frmDocker.fraCO.Visible = True

            Case 2053

                frmDocker.Height = frmDocker.fraDT.Height + heightAdd
                frmDocker.Width = frmDocker.fraDT.Width + widthAdd
                frmDocker.fraDT.Location = pt
                frmDocker.fraDT.Visible = True

            Case 2082

                frmDocker.Height = frmDocker.fraFD.Height + heightAdd
                frmDocker.Width = frmDocker.fraFD.Width + widthAdd
                frmDocker.fraFD.Location = pt
                frmDocker.fraFD.Visible = True

            Case 1062

                frmDocker.Height = frmDocker.fraFI.Height + heightAdd
                frmDocker.Width = frmDocker.fraFI.Width + widthAdd
                frmDocker.fraFI.Location = pt
                frmDocker.fraFI.Visible = True

            Case 2087

                frmDocker.Height = frmDocker.fraFP.Height + heightAdd
                frmDocker.Width = frmDocker.fraFP.Width + widthAdd
                frmDocker.fraFP.Location = pt
                frmDocker.fraFP.Visible = True

            Case 2091

                frmDocker.Height = frmDocker.fraFT.Height + heightAdd
                frmDocker.Width = frmDocker.fraFT.Width + widthAdd
                frmDocker.fraFT.Location = pt
                frmDocker.fraFT.Visible = True

            Case 1063

                frmDocker.Height = frmDocker.fraGR.Height + heightAdd
                frmDocker.Width = frmDocker.fraGR.Width + widthAdd
                frmDocker.fraGR.Location = pt
                frmDocker.fraGR.Visible = True

            Case 2121
                frmDocker.Height = frmDocker.fraLP.Height + heightAdd
                frmDocker.Width = frmDocker.fraLP.Width + widthAdd
                frmDocker.fraLP.Location = pt
                frmDocker.fraLP.Visible = True
                ' Preloads the distance box with gdPrevLocateDist so the last value is offered
                ' again; CStr formats it with the current culture.
                frmDocker.txtLP0.Text = CStr(gdPrevLocateDist)

            Case 2131

                ' Move a Distance in a Specified Direction
                frmDocker.Height = frmDocker.fraMD.Height + heightAdd
                frmDocker.Width = frmDocker.fraMD.Width + widthAdd
                frmDocker.fraMD.Location = pt
                frmDocker.fraMD.Visible = True

            Case 2137

                '   frmDocker.fraMT.caption = "ClipLine 2 Entities"
                frmDocker.Height = frmDocker.fraMT.Height + heightAdd
                frmDocker.Width = frmDocker.fraMT.Width + widthAdd
                frmDocker.fraMT.Location = pt
                frmDocker.fraMT.Visible = True

            Case 2160

                frmDocker.Height = frmDocker.fraOF.Height + heightAdd
                frmDocker.Width = frmDocker.fraOF.Width + widthAdd
                frmDocker.fraOF.Location = pt
                frmDocker.fraOF.Visible = True
                ' Preloads the offset box from gdPrevOffsetDist in the same way.
                frmDocker.txtOF.Text = CStr(gdPrevOffsetDist)

            Case 2190

                '   fraRA.caption = "Ruler"
                frmDocker.Height = frmDocker.fraRA.Height + heightAdd
                frmDocker.Width = frmDocker.fraRA.Width + widthAdd
                frmDocker.fraRA.Location = pt
                frmDocker.fraRA.Visible = True

            Case 2041

                '   fraRC.caption = "Rotate About Center
                frmDocker.Height = frmDocker.fraRC.Height + heightAdd
                frmDocker.Width = frmDocker.fraRC.Width + widthAdd
                frmDocker.fraRC.Location = pt
                frmDocker.fraRC.Visible = True

            Case 2195

                '   fraRN.caption = "Rotate to 3 Points
                frmDocker.Height = frmDocker.fraRN.Height + heightAdd
                frmDocker.Width = frmDocker.fraRN.Width + widthAdd
                frmDocker.fraRN.Location = pt
                frmDocker.fraRN.Visible = True

            Case 2198

                '   fraRU.caption = "Rotate to Upright
                frmDocker.Height = frmDocker.fraRU.Height + heightAdd
                frmDocker.Width = frmDocker.fraRU.Width + widthAdd
                frmDocker.fraRU.Location = pt
                frmDocker.fraRU.Visible = True

            Case 2215

                '   fraSG.caption = "Snap Grade"
                frmDocker.Height = frmDocker.fraSG.Height + heightAdd
                frmDocker.Width = frmDocker.fraSG.Width + widthAdd
                frmDocker.fraSG.Location = pt
                frmDocker.fraSG.Visible = True

            Case 2218

                '   fraSK.caption = "Snap Knife"
                frmDocker.Height = frmDocker.fraSK.Height + heightAdd
                frmDocker.Width = frmDocker.fraSK.Width + widthAdd
                frmDocker.fraSK.Location = pt
                frmDocker.fraSK.Visible = True

            Case 2219

                '   fraSL.caption = "Snap Line"
                frmDocker.Height = frmDocker.fraSL.Height + heightAdd
                frmDocker.Width = frmDocker.fraSL.Width + widthAdd
                frmDocker.fraSL.Location = pt
                frmDocker.fraSL.Visible = True

            Case 2223

                '   fraSS.caption = "AutoSplit"
                frmDocker.Height = frmDocker.fraSS.Height + heightAdd
                frmDocker.Width = frmDocker.fraSS.Width + widthAdd
                frmDocker.fraSS.Location = pt
                frmDocker.fraSS.Visible = True

            Case 2226

                '   fraSV.caption = "Snap Vector"
                frmDocker.Height = frmDocker.fraSV.Height + heightAdd
                frmDocker.Width = frmDocker.fraSV.Width + widthAdd
                frmDocker.fraSV.Location = pt
                frmDocker.fraSV.Visible = True

            Case 2230

                '   fraSQ.caption = "Select Similar"
                frmDocker.Height = frmDocker.fraSQ.Height + heightAdd
                frmDocker.Width = frmDocker.fraSQ.Width + widthAdd
                frmDocker.fraSQ.Location = pt
                frmDocker.fraSQ.Visible = True

            Case 2229

                '   fraSZ.caption = "UnitFrame"
                frmDocker.Height = frmDocker.fraSZ.Height + heightAdd
                frmDocker.Width = frmDocker.fraSZ.Width + widthAdd
                frmDocker.fraSZ.Location = pt
                frmDocker.fraSZ.Visible = True

            Case 1048
                frmDocker.Height = frmDocker.fraTEChange.Height + heightAdd
                frmDocker.Width = frmDocker.fraTEChange.Width + widthAdd
                frmDocker.fraTEChange.Location = pt
                frmDocker.fraTEChange.Visible = True

        End Select

        ' The form shown must be the one whose frames were hidden and sized above, so this Select
        ' uses the same grouping as the first.
        Select Case glCurrUserTool
            Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4000, 4004
                frmDockerOB.Show()
            Case 2050, 2130, 2136, 2138, 2260
                frmDockerMS.Show()
            Case Else
                frmDocker.Show()
        End Select

    End Sub

    ''' <summary>
    ''' Ends the current docker tool. It cancels the command in the control, clears the prompt and
    ''' the selection filter, and records the docker's position in udtFormSettings before
    ''' UpdatePDSSettings and UpdateSettings are called. It then disposes that form and clears
    ''' glCurrUserTool, for most tools after saving it in glPrevUserTool.
    ''' </summary>
    Friend Sub CloseDocker()
        Try
            ' The flag is cleared first, so it is already false if a later call throws and the
            ' reset at the end is skipped.
            gbShowDocker = False

            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            gActiveCAD.RedrawTool()
            gsCmdLine = ""
            lblCmd.Text = ""

            ' Resets every selection-filter field to -1 (Color.Empty for the colour) and then
            ' switches filtering off in the control as well.
            SelFilter.Width = (-1)
            SelFilter.Style = (-1)
            SelFilter.Color = Color.Empty
            SelFilter.Layer = (-1)
            SelFilter.Kind = (-1)
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.RedrawTool()

            ' The position is read from the form this tool uses, by the same groups as ShowDocker
            ' plus tools 1072 (frmCalcScale) and 2030 (frmCalc). It must be read before the
            ' Dispose below.
            Select Case glCurrUserTool
                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4000, 4004
                    udtFormSettings.formDockerPt.X = frmDockerOB.Location.X
                    udtFormSettings.formDockerPt.Y = frmDockerOB.Location.Y
                Case 2050, 2130, 2136, 2138, 2260
                    udtFormSettings.formDockerPt.X = frmDockerMS.Location.X
                    udtFormSettings.formDockerPt.Y = frmDockerMS.Location.Y
                Case 1072
                    udtFormSettings.formDockerPt.X = frmCalcScale.Location.X
                    udtFormSettings.formDockerPt.Y = frmCalcScale.Location.Y
                Case 2030
                    udtFormSettings.formDockerPt.X = frmCalc.Location.X
                    udtFormSettings.formDockerPt.Y = frmCalc.Location.Y
                Case Else
                    udtFormSettings.formDockerPt.X = frmDocker.Location.X
                    udtFormSettings.formDockerPt.Y = frmDocker.Location.Y
            End Select

            ' The groups match ShowDocker's, so the form that was shown is the one disposed; tool
            ' 2161 disposes frmObjectInfo.
            Select Case glCurrUserTool
                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4000, 4004
                    frmDockerOB.Dispose()
                Case 2050, 2130, 2136, 2138, 2260
                    frmDockerMS.Dispose()
                Case 1072
                    frmCalcScale.Dispose()
                Case 2030
                    frmCalc.Dispose()
                Case 2161
                    frmObjectInfo.Dispose()
                Case Else
                    frmDocker.Dispose()
            End Select

            ' For the click-driven tools in the first list, AbortOperation is also called on the
            ' control before the tool ids move. Tool 2182 instead restores the layer and colour
            ' held in Obj, applied with a handle of -1, and does not set glPrevUserTool.
            Select Case glCurrUserTool
                Case 2053, 2082, 2121, 2131, 2150, 2223, 2226, 2240, 2241, 2243
                    gActiveCAD.AbortOperation()
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0

                Case 2182
                    gActiveCAD.SetLayer(-1, Obj.Layer)
                    gActiveCAD.SetColor(-1, Obj.Color)
                Case Else
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
            End Select

            UpdatePDSSettings()
            UpdateSettings()
            ' Whatever branch ran above, glCurrUserTool ends at 0 here, including for tool 2182.
            ' The next click in CADMouseDown therefore matches no tool.
            glCurrUserTool = 0
            gbShowDocker = False

        Catch ex As Exception
            '8/20/2013 
            Dim errorName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(errorName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the command prompt from the control's current tool state. A pending gbSelectFlag
    ''' is consumed: the call clears it and returns without touching the prompt, so one message is
    ''' skipped per flag set. Zoom tool 2273 in state 1 takes precedence over any user tool. For
    ''' each user tool the state picks one of up to two prompt strings, and a state with no branch
    ''' leaves the prompt as it was.
    ''' </summary>
    Friend Sub CADNewMessage()
        Dim lCurrToolState As Long = -1
        Dim lCurrToolID As Long = -1

        If gbSelectFlag Then
            gbSelectFlag = False
            Exit Sub
        End If

        Try
            '   To handle tool-sensitive on-screen messages
            lCurrToolID = gActiveCAD.GetCurrentToolId()
            lCurrToolState = gActiveCAD.GetCurrentToolState()

            '   Messages to set on screen during a zoom in window or a zoom in circle
            Select Case glCurrZoomTool
                Case 2273       '   rfAZ add zoom circle

                    ' The state is read again here. When it is state 1, the zoom prompt is set and
                    ' the method returns, so glCurrUserTool's prompts are not applied.
                    lCurrToolState = gActiveCAD.GetCurrentToolState()
                    If (lCurrToolState = TOOL_STATE_1) Then
                        lblCmd.Text = My.Resources.str1601
                        Exit Sub
                    End If
            End Select

            Select Case glCurrUserTool

                Case 2004
                    '	Set the on-screen prompt for Arc
                    '     alert to be in "end point" and "point along the arc" states

                    If (lCurrToolState = TOOL_STATE_1) Then
                        lblCmd.Text = My.Resources.str121
                    ElseIf (lCurrToolState = TOOL_STATE_2) Then
                        lblCmd.Text = My.Resources.str122

                    End If

                Case 2020
                    '	Set the on-screen prompt for Snap ArcItem to Target
                    '     alert to be in "Arc Item" select state

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str201

                    ElseIf lCurrToolState = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str202
                    End If

                Case 2033
                    '	Set the on-screen prompt for Circle
                    '     alert to be in "point on the circle" state

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str311

                    End If

                Case 2040
                    '   Set the on-screen prompt for Continuous Line
                    '     alert to be in "start point" and "next point" states

                    If lCurrToolState = TOOL_STATE_0 Then
                        lblCmd.Text = My.Resources.str315

                    ElseIf lCurrToolState = TOOL_STATE_1 Then

                        lblCmd.Text = My.Resources.str316
                    End If

                Case 2035
                    '	Set the on-screen prompt for Copy
                    '     alert to be in "point to copy to" state

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str321

                    End If

                Case 2031
                    '   Set the on-screen prompt for Continuous Curve
                    '     alert to be in "start point" and "next point" states

                    If lCurrToolState = TOOL_STATE_0 Then
                        lblCmd.Text = My.Resources.str3151

                    ElseIf lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str3161
                    End If

                Case 2039
                    '	Set the on-screen prompt for Curve
                    '     alert to be in "end point" and "control point" states
                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str332
                    ElseIf lCurrToolState = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str331
                    End If

                Case 2110
                    '	Set the on-screen prompt for Intersect
                    '     alert to be in "object to meet" state

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str501
                    End If

                Case 2120
                    '	Set the on-screen prompt for Frame Text
                    '     alert to be in "first, last" state
                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str701
                    End If

                Case 2130
                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str825
                    ElseIf lCurrToolState = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str827
                    End If

                Case 2133
                    '	Set the on-screen prompting for Notch Unit Distance
                    '     alert to be in "select first point" state

                    If (lCurrToolState = TOOL_STATE_1) Then
                        lblCmd.Text = My.Resources.str811
                    End If

                Case 2135
                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str751

                    ElseIf lCurrToolState = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str752
                    End If

                Case 2137
                    '	Set the on-screen prompt for Mitre
                    '     alert to be in "second line" state

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str832
                    End If

                Case 2138
                    '	Set the on-screen prompt for Score Mark
                    '     Alert to be in tool state "one"
                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str821
                    End If


                Case 2181

                    If lCurrToolState = TOOL_STATE_0 Then
                        lblCmd.Text = My.Resources.str11149
                    End If

                ' Besides setting the prompt, this tool copies the control's current tool id into
                ' glToolID on every message. CADToolComplete later compares that value with the
                ' finished command id.
                Case 2192

                    glToolID = gActiveCAD.GetCurrentToolId()

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str1101
                    End If
                Case 2195

                    If lCurrToolState = TOOL_STATE_1 Then

                        lblCmd.Text = My.Resources.str1122
                    ElseIf lCurrToolState = TOOL_STATE_2 Then

                        lblCmd.Text = My.Resources.str1123

                    End If

                Case 2194

                    If lCurrToolState = TOOL_STATE_1 Then
                        lblCmd.Text = My.Resources.str1117
                    End If

                Case 2212

                    If (lCurrToolState = 1) Then lblCmd.Text = My.Resources.str1221

                Case 2218

                    If (lCurrToolState = TOOL_STATE_1) Then
                        lblCmd.Text = My.Resources.str1236

                    ElseIf (lCurrToolState = TOOL_STATE_2) Then
                        lblCmd.Text = My.Resources.str1237
                    End If

                Case 2222

                    If lCurrToolState = TOOL_STATE_1 Then
                        '   Prompt for second point
                        lblCmd.Text = My.Resources.str1291

                    ElseIf lCurrToolState = TOOL_STATE_2 Then
                        lblCmd.Text = My.Resources.str1292
                    End If

                Case 2224
                    ' This tool is driven by raw state numbers: states 2 and 3 set prompts, and
                    ' state 4 clears the prompt and resets glClickCount and glToolID, ending the
                    ' tool from here rather than from a click.
                    Select Case lCurrToolState
                        Case 2
                            lblCmd.Text = My.Resources.str11751
                        Case 3
                            lblCmd.Text = My.Resources.str11752
                        Case 4
                            lblCmd.Text = ""
                            glClickCount = 0
                            glToolID = 0

                    End Select

                ' Reached only when glCurrUserTool itself is 2273; the check near the top handles
                ' the case where glCurrZoomTool is 2273.
                Case 2273

                    If (lCurrToolState = TOOL_STATE_1) Then
                        lblCmd.Text = My.Resources.str1601

                    End If

            End Select

        Catch ex As Exception
            '8/20/2013 
            Dim errorName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(errorName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Handles the id of a command the control has finished. Nothing happens while gbDockerSelect
    ''' is set; otherwise a pending gbSelectFlag is consumed and the call returns. A finished zoom
    ''' or snap command clears the prompt and its tool global only when CmdID matches that tool.
    ''' User tools then either keep their docker, end at once, or dispose their docker and reset
    ''' only when CmdID equals glToolID.
    ''' </summary>
    Friend Sub CADToolComplete(ByRef CmdID As Integer)
        Dim bRetCode As Boolean
        Try

            If Not gbDockerSelect Then
                If gbSelectFlag Then
                    gbSelectFlag = False
                    Exit Sub
                End If

                Select Case glCurrZoomTool

                    Case 2273   '"ZoomCircle"

                        ' With glCurrZoomTool = 2273, a completion for command 2273 clears the
                        ' prompt and the zoom tool; any other CmdID leaves both set.
                        If (CmdID = glCurrZoomTool) Then 'rfAZ add zoom circle
                            lblCmd.Text = ""
                            glCurrZoomTool = 0

                        End If


                End Select
                Select Case glCurrSnapTool

                    Case 2220, 2221, 2222

                        If (CmdID = glCurrSnapTool) Then
                            lblCmd.Text = ""
                            glCurrSnapTool = 0
                        End If
                End Select

                Select Case glCurrUserTool
                    ' These tools do nothing on completion, so their docker and glCurrUserTool
                    ' stay as they are until CloseDocker runs.
                    Case 1056, 2121, 2130, 2136, 2182, 2190, 2198, 2229, 2230
                    Case 2001
                        ' Tool 2001 sets gbUnAlignSelected, enables frmPatterns.btnUnalign and
                        ' moves the tool id to glPrevUserTool.
                        gbUnAlignSelected = True
                        frmPatterns.btnUnalign.Enabled = True
                        glPrevUserTool = glCurrUserTool
                        glCurrUserTool = 0
                    ' These click-driven tools end here without disposing any form: the prompt is
                    ' cleared and the tool id moves to glPrevUserTool.
                    Case 2053, 2131, 2223, 2224, 2226, 2240, 2243
                        glPrevUserTool = glCurrUserTool
                        glCurrUserTool = 0
                        lblCmd.Text = ""
                    Case Else
                        ' Only a completion for the command recorded in glToolID counts. When
                        ' CmdID differs, for instance when a snap command finishes inside the
                        ' tool, nothing below runs and the tool stays active.
                        If CmdID = glToolID Then

                            Select Case glCurrUserTool

                                Case 1056, 1067, 1073, 2032, 2150, 2162, 2164, 2182, 2193, 2214, 2228, 4000, 4004
                                    '   Call UnloadDocker function
                                    frmDockerOB.Dispose()

                                Case 2050, 2130, 2136, 2138, 2260
                                    frmDockerMS.Dispose()

                                Case Else
                                    '*************************************************************
                                    ' Unload PDS Docker Form
                                    frmDocker.Dispose()

                            End Select



                            ' Settings are saved after the form is disposed. Unlike CloseDocker,
                            ' this path does not record the docker position first and does not
                            ' call UpdateSettings.
                            UpdatePDSSettings()

                            gbShowDocker = False

                            '   Clear On-screen prompt
                            lblCmd.Text = ""
                            bRetCode = gActiveCAD.DeSelectAll()
                            gActiveCAD.RedrawTool()
                            glCurrUserTool = 0
                        End If
                End Select
            End If

        Catch ex As Exception
            '8/20/2013 
            Dim errorName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(errorName, ex)
        End Try
    End Sub

End Module
