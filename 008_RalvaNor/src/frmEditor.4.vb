Imports DevExpress
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraPrinting
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports System.Drawing.Printing
Imports CADEngine.NET
Partial Friend Class frmEditor
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Window-Right-click and events happening just on the MDI window"

    ''' <summary>
    '''     Adjust for MDI window resizes: redraw the drawing window when normal or maximized,
    '''     dispose of other open forms when minimized
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDrawing_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        If bIsLoading Then Exit Sub 'don't process if currently in frmload_load event
        Select Case Me.WindowState
            Case FormWindowState.Normal
                CAD1.RedrawTool()
            Case FormWindowState.Maximized
                CAD1.RedrawTool()
            Case FormWindowState.Minimized         'dispose of other forms
                If frmDocker.Created Then frmDocker.Dispose()
                If frmHelp.Created Then frmHelp.Dispose()
                If frmTextEditor.Created Then frmTextEditor.Dispose()
                If frmOpenCAD.Created Then frmOpenCAD.Dispose()
        End Select
    End Sub

#End Region

#Region "File Menu Actions"

    ''' <summary>
    ''' Start a new file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewMenu_Click(sender As Object, e As System.EventArgs) Handles btnNew.ItemClick
        'create new pattern
        glCurrUserTool = 2054
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Open command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OpenMenu_Click(sender As Object, e As System.EventArgs) Handles btnOpen.ItemClick
        Select Case True
            Case Not gbRetailMode
                sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
            Case gbRetailMode
                glCurrUserTool = 2086
                TrackUndo()
        End Select
    End Sub

    Private Sub MergeMenu_Click(sender As Object, e As System.EventArgs) Handles btnMerge.ItemClick
        Select Case True
            Case Not gbRetailMode
                sMsg = "This program is running in evaluation mode.  A sample file has been provided."
                iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
            Case gbRetailMode
                glCurrUserTool = 2084
                TrackUndo()
        End Select
    End Sub

    ''' <summary>
    ''' Start Save command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveMenu_Click(sender As Object, e As System.EventArgs) Handles btnSave.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        Else
            glCurrUserTool = 2088
            TrackUndo()
        End If
    End Sub

    ''' <summary>
    ''' Start Save As Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveAsMenu_Click(sender As Object, e As System.EventArgs) Handles btnSaveAs.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        Else
            glCurrUserTool = 2080
            TrackUndo()
        End If
    End Sub

    Private Sub btnDXF_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDXF.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        Else
            glCurrUserTool = 1090
            TrackUndo()
        End If
    End Sub

    Private Sub btnPNG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPNG.ItemClick
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode. Saving files has been disabled."
            CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        Else
            glCurrUserTool = 1091
            TrackUndo()
        End If
    End Sub

#End Region

#Region "Edit Menu"

    Private Sub UndoMenu_Click(sender As Object, e As System.EventArgs) Handles btnUndo.ItemClick
        glCurrUserTool = 2163
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Select all objects
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SelectAllMenu_Click(sender As Object, e As System.EventArgs) Handles btnSelectAll.ItemClick
        glCurrUserTool = 2210
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Select objects by crossing window on background screen
    ''' </summary>
    Private Sub SelectCrossingMenu_Click(sender As Object, e As System.EventArgs) Handles btnSelectCrossing.ItemClick
        glCurrUserTool = 2212
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Change color of objects with color matching line color
    ''' </summary>
    Private Sub ColorSelectMenu_Click(sender As Object, e As System.EventArgs) Handles btnColorSelect.ItemClick
        glCurrUserTool = 1069
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Change color of selected objects; any color or user specified
    ''' </summary>
    Private Sub ChangeColorMenu_Click(sender As Object, e As System.EventArgs) Handles btnChange.ItemClick
        glCurrUserTool = 2032
        TrackUndo()
    End Sub

#End Region

#Region "Construct Tool Menu"

    ''' <summary>
    ''' Start Line command - Toolbar button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LineMenu_Click(sender As Object, e As System.EventArgs) Handles btnLine.ItemClick
        glCurrUserTool = 2120
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Arc command
    ''' </summary>
    Private Sub ArcMenu_Click(sender As Object, e As System.EventArgs) Handles btnArc.ItemClick
        glCurrUserTool = 2004
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start circle command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CircleMenu_Click(sender As Object, e As System.EventArgs) Handles btnCircle.ItemClick
        glCurrUserTool = 2033
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Curve Command
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Curve_Click(sender As Object, e As System.EventArgs) Handles btnContinuousCurve.ItemClick
        glCurrUserTool = 2031
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Point Command - Toolbar button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Point_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPoint.ItemClick
        glCurrUserTool = 2181
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Rectangle
    ''' </summary>
    Private Sub RectangleMenu_Click(sender As Object, e As System.EventArgs) Handles btnRectangle.ItemClick
        glCurrUserTool = 2192
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Text Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TextMenu_Click(sender As Object, e As System.EventArgs) Handles btnText.ItemClick
        glCurrUserTool = 2241
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Continuous line command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ContinuousLineMenu_Click(sender As Object, e As System.EventArgs) Handles btnContLine.ItemClick
        glCurrUserTool = 2040
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Parabola Command
    ''' </summary>
    Private Sub ParabolaMenu_Click(sender As Object, e As System.EventArgs) Handles btnCurve.ItemClick
        glCurrUserTool = 2039
        TrackUndo()
    End Sub

    Private Sub SpecificationMenu_Click(sender As Object, e As System.EventArgs) Handles btnSpec.ItemClick
        glCurrUserTool = 2218
        TrackUndo()
    End Sub

#End Region

#Region "Modify Tool Menu"

    ''' <summary>
    ''' Start Align Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AlignMenu_Click(sender As Object, e As System.EventArgs) Handles btnAlign.ItemClick
        glCurrUserTool = 2001
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start copy command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CopyMenu_Click(sender As Object, e As System.EventArgs) Handles btnCopy.ItemClick
        glCurrUserTool = 2035
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Flip Horizontal command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FlipHMenu_Click(sender As Object, e As System.EventArgs) Handles btnFlipH.ItemClick
        glCurrUserTool = 2083
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Flip Vertical Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FlipVMenu_Click(sender As Object, e As System.EventArgs) Handles btnFlipV.ItemClick
        glCurrUserTool = 2089
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Intersect Command
    ''' </summary>
    Private Sub IntersectMenu_Click(sender As Object, e As System.EventArgs) Handles btnIntersect.ItemClick
        glCurrUserTool = 2110
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Locate MidPoint
    ''' </summary>
    Private Sub LocateMidPointMenu_Click(sender As Object, e As System.EventArgs) Handles btnLocateMid.ItemClick
        glCurrUserTool = 2124
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Locate Points Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LocatePointsMenu_Click(sender As Object, e As System.EventArgs) Handles btnLocatePt.ItemClick
        glCurrUserTool = 2121
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Mirror command
    ''' </summary>
    Private Sub MirrorMenu_Click(sender As Object, e As System.EventArgs) Handles btnMirror.ItemClick
        glCurrUserTool = 2133
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Move Point command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MovePointMenu_Click(sender As Object, e As System.EventArgs) Handles btnMovePoint.ItemClick
        glCurrUserTool = 2135
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Offset Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OffsetMenu_Click(sender As Object, e As System.EventArgs) Handles btnOffset.ItemClick
        glCurrUserTool = 2160
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Rotate - Main Menu
    ''' </summary>
    Private Sub RotateMenu_Click(sender As Object, e As System.EventArgs) Handles btnRotate.ItemClick
        glCurrUserTool = 2194
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Rotate Angle
    ''' </summary>
    Private Sub RotateAngleMenu_Click(sender As Object, e As System.EventArgs) Handles btnRotateAngle.ItemClick
        glCurrUserTool = 2190
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Rotate Units Command
    ''' </summary>
    Private Sub RotateUnitsMenu_Click(sender As Object, e As System.EventArgs) Handles btnRotateUnits.ItemClick
        glCurrUserTool = 2198
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Scale Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ScaleMenu_Click(sender As Object, e As System.EventArgs) Handles btnScale.ItemClick
        glCurrUserTool = 2229
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Scissor Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ScissorsMenu_Click(sender As Object, e As System.EventArgs) Handles btnScissors.ItemClick
        glCurrUserTool = 2020
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Segment Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SegmentMenu_Click(sender As Object, e As System.EventArgs) Handles btnSegment.ItemClick
        glCurrUserTool = 2215
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Start Square Line Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SquareLineMenu_Click(sender As Object, e As System.EventArgs) Handles btnSquareLine.ItemClick
        glCurrUserTool = 2230
        TrackUndo()
    End Sub

#End Region

#Region "Zoom Commands"

    ''' <summary>
    ''' Toolbar: Zoom All button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomAllMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomAll.ItemClick
        glCurrZoomTool = 2270
        ProcessZoomCommands()
    End Sub

    ''' <summary>
    ''' Toolbar: Zoom Window button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomWindowMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomWindow.ItemClick
        glCurrZoomTool = 2273
        ProcessZoomCommands()
    End Sub

    ''' <summary>
    ''' Toolbar: Zoom in button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomInMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomIn.ItemClick
        glCurrZoomTool = 2271
        ProcessZoomCommands()
    End Sub

    ''' <summary>
    ''' Toolbar: Zoom Out button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomOutMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomOut.ItemClick
        glCurrZoomTool = 2272
        ProcessZoomCommands()
    End Sub

    ''' <summary>
    ''' Toolbar: Zoom Previous button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomPreviousMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomPrevious.ItemClick
        glCurrZoomTool = 2274
        ProcessZoomCommands()
    End Sub

    ''' <summary>
    ''' Toolbar: Zoom Selected Menu Button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZoomSelectedMenu_Click(sender As Object, e As System.EventArgs) Handles btnZoomSelected.ItemClick
        glCurrZoomTool = 2277
        ProcessZoomCommands()
    End Sub

#End Region

#Region "Settings Menu Actions"

    ''' <summary>
    ''' Start Const Points Command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ConstPointsMenu_Click(sender As Object, e As System.EventArgs) Handles btnConstPt.ItemClick
        glCurrUserTool = 2034
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Toolbar: Group
    ''' </summary>
    Private Sub GroupMenu_Click(sender As Object, e As System.EventArgs) Handles btnGroup.ItemClick
        glCurrUserTool = 2100
        TrackUndo()
    End Sub

    Private Sub UngroupMenu_Click(sender As Object, e As System.EventArgs) Handles btnUngroup.ItemClick
        glCurrUserTool = 2101
        TrackUndo()
    End Sub

#End Region

#Region "Help menu Actions"

    ''' <summary>
    ''' Show the help contents screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ContentsMenu_Click(sender As Object, e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub

#End Region

#Region "Info menu"

    Private Sub ObjectInfoMenu(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnObjectInfo.ItemClick
        glCurrUserTool = 2161
        ProcessCommands()
    End Sub

#End Region

#Region "Settings"

    ''' <summary>
    ''' Toolbar: Reset objects
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnResetObjects_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetObjects.ItemClick
        glCurrUserTool = 1078
        TrackUndo()
    End Sub

#End Region

#Region "CAD Engine Message Methods"

    ''' <summary>
    ''' New object is selected
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent
        Try
            glPrevUserTool = glCurrUserTool                    'preserve current tool
            gbSelectFlag = True
            'get properties of selected object
            Select Case glCurrUserTool
                'tools that have combo tool option should track undo here
                Case 2032
                    TrackUndo()
                Case 2035
                    TrackUndo()
                Case 2124
                    TrackUndo()
                Case 2121
                    TrackUndo()
                Case 2215
                    TrackUndo()
                Case 2230
                    TrackUndo()

                Case 2086, 2084, 2161                               'no action needed
                    Exit Select

                Case Else
                    GetSelectedObjectProperties()                     'update toolbar with object properties
            End Select
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    '''     Delete key pressed: erase all selected objects
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey, btnErase.ItemClick
        If CAD1.IsAnythingSelected Then
            glCurrUserTool = 2070                               'process erase tool
            If glCurrUserTool > 0 Then TrackUndo()
        End If
    End Sub

    ''' <summary>
    '''     Event raised when setting the dimension length via the dimension tool and typing a length: store
    '''     the dimension length and show the docker
    ''' </summary>
    ''' <param name="d"></param>
    ''' <remarks></remarks>
    Private Sub CAD1_DimDistInput(d As Double) Handles CAD1.DimDistInput
        gdDimLength = Math.Round(CType(d * udtGlobal.dUnits, Double), udtGlobal.RoundUnits)
        ShowDocker()
    End Sub

    ''' <summary>
    ''' Event raised when ESC key has been pressed: DrawTools->CADControl->this
    ''' Abort command: clear the command line, reset the current tool, close the docker
    ''' and abort the tool in progress
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey
        Try
            gbShowDocker = False                               'close docker
            gsCmdLine = ""                                     'clear command line string
            lblCmd.Text = ""                                   'clear command line label

            Select Case glCurrUserTool
                'If command is one of the following, then abort the command
                Case 2121,
                    2131,
                    2241                                       'constructs - escape out of command
                    gActiveCAD.AbortOperation()
                    glPrevUserTool = glCurrUserTool
                    glCurrUserTool = 0
                Case Else
                    glCurrUserTool = 0
            End Select

            If frmDocker.Visible Then
                udtFormSettings.formDockerPt = frmDocker.Location
                UpdateSettings()
                frmDocker.Dispose()
            End If

            CAD1.ClearCommand()                                'abort command in progress
            CAD1.AbortTool()                                   'delete temp objects
            CAD1.RedrawTool()
            CAD1.DeSelectAll()
            CAD1.RedrawTool()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Event raised by the Docker class when a direct distance value has been entered:
    ''' DrawTools->docker->this
    ''' </summary>
    ''' <param name="d"></param>
    ''' <remarks></remarks>
    Private Sub CAD1_DirectDistance(d As Double) Handles CAD1.DirectDistance
        If udtGlobal.iUnits = eUnits.SI Then d = d / IN_TO_CM              'convert input to Si as necessary
        CAD1.SetDirectDistancePoint(d)                     'send command to CAD Engine
    End Sub

    ''' <summary>
    ''' Process changes to the command line - update the lblCmd.Text attrib to current string (gsCmdLine) and
    ''' ignore the next mouse move event when the command line has changed
    ''' DrawTools->Docker->this
    ''' </summary>
    Private Sub CAD1_NewCommandLine() Handles CAD1.NewCommandLine
        gsCmdLine = gActiveCAD.GetCommandLine                  'get command line string
        If gsCmdLine <> lblCmd.Text Then
            gActiveCAD.SetIgnoreNextMouseMessage(1)                   'turn on flag in CADEngine that will cause the next move message to call nothing (do nothing with it in CAD1_XY)
        End If
        If gsCmdLine <> "" Then
            lblCmd.Text = gsCmdLine.ToUpper                 'set text attribute
        End If

    End Sub

    ''' <summary>
    ''' Space bar: reselect the previous command
    ''' </summary>
    Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar
        glCurrUserTool = glPrevUserTool                    'this reselects the command
        If glCurrUserTool > 0 Then TrackUndo()               'move to next tool
    End Sub

    ''' <summary>
    ''' Toolbar: Callback from any tool when complete. Calls user tooldone callback depending on the completed command.
    ''' Typically this will set up the tool to be restarted (for a new point, for example) and update the undo states.
    ''' </summary>
    ''' <param name="id"></param>
    ''' <remarks></remarks>
    Private Sub CAD1_ToolComplete(id As Integer) Handles CAD1.ToolComplete
        If id = 2139 Then glCurrUserTool = 2139
        If glCurrUserTool = 2160 Then          'not a constuct
            id = 2160
        End If
        Select Case glCurrUserTool
            Case 1056,
                2121,
                2182,
                2190,
                2198,
                2229,
                2230
            Case 2139
                TrackUndo()
            Case Else                                          'normal command
                CADToolComplete(id)
        End Select

    End Sub

    ''' <summary>
    ''' User clicked down on drawing window. Pass mouse position to buttonup method
    '''Button up equals a down and up click in this program
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <remarks></remarks>
    Private Sub CAD1_UserToolLButtonDown(x As Double, y As Double) Handles CAD1.UserToolLButtonDown
        If glCurrUserTool <> 0 Then CADMouseDown(x, y)               'process the button up
    End Sub

    ''' <summary>
    ''' Send new xy point to the CAD engine for object picking and dimension display. This proc gets the current
    ''' mouse reading in window coordinates and displays it in the toolbar XY editboxes, translated into logical
    ''' coordinates (if applicable).
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <remarks></remarks>
    Private Sub CAD1_XY(x As Double, y As Double) Handles CAD1.XY
        Select Case udtGlobal.iUnits              'for temporary XY display on mouse move or down click, it looks better with whole numbers
            Case 1
                x = x / udtGlobal.dUnits
                y = y / udtGlobal.dUnits
        End Select

        CAD1.SetXYPoint(x, y)
    End Sub

    ''' <summary>
    ''' new message sent to user
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_NewMessage() Handles CAD1.NewMessage
        CADNewMessage()
    End Sub

    Private Sub CAD1_NewCommand(id As Integer) Handles CAD1.NewCommand
        'add any other command subject to undo/redo
        Select Case id                  'if id corresponds with zoom command
            Case 2270, 2271, 2272, 2274,
                    2277, 2273
                glCurrZoomTool = id
                ProcessZoomCommands()
            Case Else
                glCurrUserTool = id
                TrackUndo()
        End Select
    End Sub

    ''' <summary>
    ''' Drawing modified from rotating on one point, needed for spec macros and locate pts precision errors
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified
        gbDrawingHasChanged = True
    End Sub

    ''' <summary>
    ''' Enter key: pass the command on to the CAD engine and clear the command line
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey
        Try
            CAD1.ProcessEnterKey()                              'pass command onto CAD engine for processing
            lblCmd.Text = ""                                    'clear command line text
            bCmdLineCleared = True                              'reset flag on cmdline to turn on next mouse move event
            bDirectDistanceEntry = False                        'enter key ends this entry
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "RightClick Popup"
    Private Sub CopyRadialMenu_Click(sender As Object, e As EventArgs) Handles btnCopyRadial.ItemClick
        glCurrUserTool = 2041
        TrackUndo()
    End Sub

#End Region

#Region "Palette Style"

    Private Sub ObjectPropertiesMenu_Click(sender As Object, e As EventArgs) Handles btnObjectSettings.ItemClick
        glCurrUserTool = 2164
        ShowDocker()                       'show docker
    End Sub

    Private Sub sbcboWidth_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles sbcboWidth.EditValueChanged
        If bIsLoading Then Exit Sub
        Obj.Width = CInt(sbcboWidth.EditValue)           'get selected object width
        CAD1.SetLineWidth(-1, Obj.Width + 1) 'mm method sets all selected object widths
    End Sub

    Private Sub sbColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles sbColorEdit.EditValueChanged
        If bIsLoading Then Exit Sub
        Obj.Color = CType(sbColorEdit.EditValue, Color)
        If Obj.Color = Color.White Or (Obj.Color.R = 255 And Obj.Color.G = 255 And Obj.Color.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", CustomBoxStyle.ButtonsOK)                                'can't set to pure white, because it would not be visible
            Obj.Color = Color.Black
            sbColorEdit.EditValue = Color.Black
        End If
        CAD1.SetColor(-1, Obj.Color)              'set all selected object colors - don't set object, just draw tool
    End Sub

    Private Sub sbcboStyle_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles sbcboStyle.EditValueChanged
        If bIsLoading Then Exit Sub
        Dim iVal As Integer
        iVal = ricboStyle.Items.IndexOf(sbcboStyle.EditValue) 'uses line style to get array of values index
        Obj.Style = LineStyleArray(iVal)
        CAD1.SetLineType(-1, Obj.Style) 'mm method
    End Sub

#End Region

#Region "File Menu"

    Private Sub btnOpenFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenFolder.ItemClick
        Dim sPath As String = "C:\Cameo 7.0\TechDrawings\Women\"
        System.Diagnostics.Process.Start("explorer.exe", sPath)
    End Sub

    ''' <summary>
    ''' Start print preview
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        glCurrUserTool = 2087
        TrackUndo()
    End Sub

#End Region

#Region "Edit Menu Actions"

    Private Sub btnSelectAdjoining_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectAdjoining.ItemClick
        glCurrUserTool = 2217
        TrackUndo()
    End Sub

    Private Sub btnSelectionFilter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectionFilter.ItemClick
        glCurrUserTool = 2214
        TrackUndo()
    End Sub

    Private Sub btnObjectFilter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBFTool.ItemClick
        glCurrUserTool = 4004
        TrackUndo()
    End Sub

    Private Sub btnStretch_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStretch.ItemClick
        glCurrUserTool = 2224
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Toolbar items whose tool ids the editor's dispatch already names (TrackUndo, ProcessCommands,
    ''' ToolComplete, EscapeKey, SelectionEvent, CADToolComplete): the ids of modResourceConstants
    ''' </summary>
    Private Sub ToolIdMenu_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNameGroup.ItemClick, btnDecimalChart.ItemClick, btnMeasure.ItemClick, btnMeasureAngle.ItemClick, btnTapeMeasure.ItemClick, btnPlaceSymbol.ItemClick, btnRN.ItemClick, btnDartTransfer.ItemClick, btnMoveDart.ItemClick, btnSlashSpread.ItemClick, btnSlashPivot.ItemClick, btnSetGrid.ItemClick, btnViewGrid.ItemClick, btnDeleteGrid.ItemClick, btnCalcScale.ItemClick, btnCalculator.ItemClick, btnMT.ItemClick
        Dim items() As DevExpress.XtraBars.BarItem = {btnNameGroup, btnDecimalChart, btnMeasure, btnMeasureAngle, btnTapeMeasure, btnPlaceSymbol, btnRN, btnDartTransfer, btnMoveDart, btnSlashSpread, btnSlashPivot, btnSetGrid, btnViewGrid, btnDeleteGrid, btnCalcScale, btnCalculator, btnMT}
        Dim tools() As Integer = {NGTool, DCTool, MSTool, MATool, TMTool, PSTool, RNTool, DTTool, MDTool, SSTool, SVTool, GRTool, GVTool, GDTool, CalcScaleTool, CATool, MTTool}
        glCurrUserTool = tools(Array.IndexOf(items, e.Item))
        TrackUndo()
    End Sub

    ''' <summary>The touch bar's Enter Key, Space Bar and Escape Key: the keyboard keys' own routines.</summary>
    Private Sub TouchKey_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEnter.ItemClick, btnSpace.ItemClick, btnEscape.ItemClick
        If e.Item Is btnEnter Then
            CAD1_EnterKey()
        ElseIf e.Item Is btnSpace Then
            CAD1_SpaceBar()
        Else
            CAD1_EscapeKey()
        End If
    End Sub

    ''' <summary>Select Multiple Objects: a click adds to the selection while it is checked.</summary>
    Private Sub btnSelectMulti_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSelectMulti.CheckedChanged
        gActiveCAD.SetAddToSelection(btnSelectMulti.Checked)
    End Sub

#End Region

#Region "Settings Menu Actions"

    ''' <summary>
    ''' Reverse all selected objects
    ''' </summary>
    ''' <param name="sender"></param>
    '''<param name="e"></param>
    '''<remarks></remarks>
    Private Sub btnReverseSelect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReverseSelect.ItemClick
        glCurrUserTool = 1066                     'reverse all selected objects
        TrackUndo()
    End Sub

    Private Sub btnUngroupOverride_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUngroupOverride.ItemClick
        Dim sPath As String
        Dim iID As Long = -1
        sMsg = "This command will explode all selected objects and symbols placed on the pattern and cannot be undone." & vbNewLine &
            "Continue with Ungroup Override?"
        iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsYesNo)
        If iResponse = CustomBoxReturns.Yes Then
            gActiveCAD.FirstSelected(iID)
            sPath = gActiveCAD.GetSymbolName(iID)
            gActiveCAD.SetDoNotExplodeDef(sPath, False)
            gActiveCAD.ExplodeTool()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
        End If
        lblCmd.Text = ""

    End Sub

    ''' <summary>
    ''' Erase all selected
    ''' </summary>
    ''' <param name="sender"></param>
    '''<param name="e"></param>
    '''<remarks></remarks>
    Private Sub btnErase_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnErase.ItemClick
        glCurrUserTool = 2070                               'process erase tool
        TrackUndo()
    End Sub

#End Region

#Region "File Menu Actions"

    ''' <summary>
    ''' Save the toolbar layout and exit the program
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ExitMenu_Click(sender As Object, e As EventArgs) Handles btnExit.ItemClick
        Dim sPath = gsSystemPath & "\Contents\Toolbars\TDRToolbarLayout.xml"
        LFLBarManager.SaveLayoutToXml(sPath)
        glCurrUserTool = 2090
        TrackUndo()
    End Sub

    ''' <summary>
    ''' Toolbar: Home
    ''' </summary>
    Private Sub btnHome_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHome.ItemClick
        If gbDrawingHasChanged = True And gActiveCAD.IsDrawingEmpty = False Then
            sMsg = "Save drawing before returning to the Home screen?"
            iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsYesNoCancel)
            Select Case iResponse
                Case CustomBoxReturns.Yes
                    gActiveCAD.PurgeErased()
                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                    If gsDrawingName = "Drawing 1" Or gsDrawingName = Nothing Or gsDrawingName = "" Then
                        glCurrUserTool = 2080
                        SaveEditorFileAs()
                    Else
                        bReturnVal = gActiveCAD.SaveLAS(udtFilePaths.CurrPath & gsDrawingName)
                        If bReturnVal = True Then gbDrawingHasChanged = False
                    End If
                    If gbDrawingHasChanged Then
                        glCurrUserTool = 0
                        Exit Sub
                    End If
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                    Me.Dispose()
                Case CustomBoxReturns.No
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                    Me.Dispose()
            End Select
        Else
            frmWelcome.MdiParent = frmMain
            frmWelcome.WindowState = FormWindowState.Maximized
            frmWelcome.Show()
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "Settings Menu"

    ''' <summary>
    ''' Toggle print registration marks - button may need to be segmented dropdown for multiple options
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPrintMarks_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPrintMarks.ItemClick
        udtPrint.PrintMarks = Not udtPrint.PrintMarks

        If udtPrint.PrintMarks = True Then
            btnPrintMarks.Caption = "Print Registration Marks - ON"
            sMsg = "Printing registration marks has been turned on"
            iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        Else
            btnPrintMarks.Caption = "Print Registration Marks - OFF"
            sMsg = "Printing registration marks has been turned off"
            iResponse = CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
        End If
    End Sub

    Private Sub btnResetDocker_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetDocker.ItemClick
        Dim listpt As Point
        listpt.X = 400
        listpt.Y = 400
        udtFormSettings.formDockerPt.X = listpt.X                  'X position of the docker in a many monitor setting
        udtFormSettings.formDockerPt.Y = listpt.Y
        frmDocker.Location = listpt
        UpdateSettings()                    'save changes to settings
    End Sub

#End Region

#Region "Tools Menu"

    Private Sub btnEraseInvalid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEraseInvalid.ItemClick
        glCurrUserTool = 1071
        TrackUndo()
    End Sub

#End Region

#Region "Admin Mode Button"

    Private Sub sbSpacer1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles sbSpacer1.ItemClick
        Dim iVal As Integer                                  'user input value
        If gbReleaseMode Then                                'ask for admin code
            Dim sInput As String = InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle)
            If Not IsNumeric(sInput) Then Exit Sub
            iVal = CInt(sInput)
            If iVal <> 1961 Then
                Exit Sub
            End If
        End If
        gbShowAllFiles = True
        gbReleaseMode = False
        gbRetailMode = True
        udtModules.PDS = True
    End Sub

#End Region

#Region "Toolbar Actions"

    Private Sub btnMatch_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMatch.ItemClick
        glCurrUserTool = 2134
        TrackUndo()
    End Sub

    Private Sub btnPan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPan.ItemClick
        glCurrUserTool = 2005
        TrackUndo()
    End Sub

    Private Sub btnQuickChange_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCHQuick.ItemClick
        glCurrUserTool = 1089
        TrackUndo()
    End Sub

    Private Sub chkTR_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkTR.CheckedChanged
        If chkTR.Checked Then
            If gActiveCAD.GetLayerHasData(89) = False Then
                sMsg = "Please open a raster image (PNG, BMP, or JPG) to trace."
                CustomBox(sMsg, CustomBoxStyle.ButtonsOK)
                gbTraceMode = False
                chkTR.Checked = False
                chkTR.Caption = "Trace Mode - OFF"
                Exit Sub
            End If
        End If
        gbTraceMode = chkTR.Checked
        glCurrUserTool = 2244                     'process user command....
        Select Case gbTraceMode
            Case True
                chkTR.Caption = "Trace Mode - ON"
            Case False
                chkTR.Caption = "Trace Mode - OFF"
        End Select
        TrackUndo()
    End Sub

#End Region

#Region "Check Life Map Settings"

    Private Sub btnSysMgr_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSysMgr.ItemClick
        glCurrUserTool = 1092
        TrackUndo()
    End Sub

#End Region
End Class
