Option Explicit On

Imports CADEngineCameo.NET


Module modEditorDockerEvents
    'Module containing properties dialog routines

    ''' <summary>Offset line colour the docker's mirror-line choice sets (as 011's modDockerEvents).</summary>
    Friend colMirror As System.Drawing.Color

    Dim sMsg As String = ""
    ''' <summary>
    ''' sMsg and iResponse are shared by every routine in this module. Each message overwrites the
    ''' last.
    ''' </summary>
    Dim iResponse As Integer = 0

    Friend Sub ChangePropertiesEvent(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, ByVal iCHColor As System.Drawing.Color, ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean)

        ' Starts at -1 and is filled in by FirstSelected before the first use.
        Dim lESearchHandle As Long = -1
        Dim lEntityKind As Long
        Dim bOK As Boolean
        Dim bDeselect As Boolean

        If gActiveCAD.IsAnythingSelected() = False Then
            sMsg = "Please select objects to change."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        If bChangeWidth = True Then
            If gActiveCAD.IsAnythingSelected() = True Then
                bOK = gActiveCAD.FirstSelected(lESearchHandle)
                While bOK
                    lEntityKind = gActiveCAD.GetKind(lESearchHandle)
                    If (lEntityKind = gp.EntityKindNestedSymbol) Then
                        ' ChangeSymbolProperties walks the whole selection itself, so this call
                        ' repeats once for every nested symbol found.
                        ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                    Else
                        ' A value of -1 means leave the width unchanged. Style uses the same rule
                        ' below, but color has no such value.
                        If (iCHWidth <> -1) Then
                            ' Widths are passed one higher than the panel value, so panel width 0
                            ' is sent as 1. The same offset is used in ChangeSymbolProperties and
                            ' PropertiesEvent.
                            gActiveCAD.SetLineWidth(lESearchHandle, iCHWidth + 1)
                        End If
                    End If
                    bOK = gActiveCAD.NextSelected(lESearchHandle)
                End While
            End If
        End If

        If bChangeStyle = True Then
            If gActiveCAD.IsAnythingSelected() Then
                bOK = gActiveCAD.FirstSelected(lESearchHandle)
                While bOK
                    lEntityKind = gActiveCAD.GetKind(lESearchHandle)
                    If (lEntityKind = gp.EntityKindNestedSymbol) Then
                        ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                    Else
                        If (iCHStyle <> -1) Then
                            gActiveCAD.SetLineType(lESearchHandle, iCHStyle)
                        End If
                    End If
                    bOK = gActiveCAD.NextSelected(lESearchHandle)
                End While
            End If
        End If

        If bChangeColor = True Then
            bOK = gActiveCAD.FirstSelected(lESearchHandle)
            While bOK
                lEntityKind = gActiveCAD.GetKind(lESearchHandle)
                If (lEntityKind = gp.EntityKindNestedSymbol) Then
                    ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                Else
                    gActiveCAD.SetColor(lESearchHandle, iCHColor)
                End If
                bOK = gActiveCAD.NextSelected(lESearchHandle)
            End While
        End If

        ' Everything is deselected only after all three passes, since each pass walks the
        ' selection again.
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()

        If bDeselect Then
            sMsg = "Some objects selected could not be changed.  These objects were deselected."
            iResponse = CustomBox(sMsg, 1)
        End If

        ' Clears the user tool so other tools can start.
        glCurrUserTool = ToolNull

    End Sub
    'ChangePropertiesEvent
    Friend Sub ChangeSymbolProperties(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, ByVal iCHColor As System.Drawing.Color, ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean)

        Dim lEntityHandle As Long
        Dim sSymbolName As String
        Dim bOK As Boolean
        Dim bOK2 As Boolean
        Dim bOK3 As Boolean
        Dim lESearchHandle As Long

        bOK2 = gActiveCAD.FirstSelected(lESearchHandle)

        Do While bOK2

            sSymbolName = gActiveCAD.GetSymbolName(lESearchHandle)
            ' Switches into the symbol's definition, so First and Next walk the entities inside
            ' the symbol instead of the drawing.
            bOK = (gActiveCAD.GetKind(lESearchHandle) = gp.EntityKindNestedSymbol) AndAlso gActiveCAD.SetDefSection(sSymbolName)
            bOK3 = bOK AndAlso gActiveCAD.First(lEntityHandle)

            Do While bOK3
                If (bChangeColor = True) Then gActiveCAD.SetColor(lEntityHandle, iCHColor)
                If (bChangeStyle = True) Then gActiveCAD.SetLineType(lEntityHandle, iCHStyle)
                If (bChangeWidth = True) Then gActiveCAD.SetLineWidth(lEntityHandle, iCHWidth + 1)

                bOK3 = gActiveCAD.Next(lEntityHandle)
            Loop

            ' Switches back to the entity section before the selection walk advances.
            bOK = gActiveCAD.SetEntitySection()
            bOK2 = gActiveCAD.NextSelected(lESearchHandle)

        Loop
    End Sub
    Friend Sub CopyObjectsEvent()

        'Get the number of copies to make
        Dim iNumCopies As Integer

        If frmDocker.txtCO.Text = "" Then
            sMsg = My.Resources.str323
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' The text converts implicitly, so non-numeric input throws here and the user is asked
        ' again.
        Try
            iNumCopies = frmDocker.txtCO.Text
        Catch ex As Exception
            sMsg = My.Resources.str323
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End Try

        ' The tool is started before its dialogs are turned off and its copy count is set.
        gActiveCAD.CopyTool()
        gActiveCAD.SetUseToolDialogs(False)

        'Set Number of copies in CAD3 DLL
        gActiveCAD.SetToolNumCopies(iNumCopies)

        'Used to manage User Tools routines
        glToolID = gActiveCAD.GetCurrentToolId()

        'Close the docker
        frmDocker.Hide()

        'Set command line text
        frmEditor.lblCmd.Text = My.Resources.str320

    End Sub
    Friend Sub LocatePointsEvent(ByVal iLocatePointType As Integer)

        Dim dDist As Double = 0
        Dim sTemp As String

        Try

            Select Case iLocatePointType

                Case LocatePointZero

                    'Get distance from start point
                    If frmDocker.txtLP0.Text = "" Then
                        sMsg = My.Resources.str713
                        iResponse = CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    'convert measurement to units
                    dDist = frmDocker.txtLP0.Text / udtGlobal.dUnits

                    'save dimension to global variable for use later
                    gdPrevLocateDist = frmDocker.txtLP0.Text

                Case LocatePointOne

                    'Get distance along line
                    If frmDocker.txtLP1.Text = "" Then
                        sMsg = My.Resources.str713
                        iResponse = CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    dDist = frmDocker.txtLP1.Text

            End Select

            'Locate the point
            LocatePointTool(dDist, iLocatePointType)

            'Close the docker
            CADMouseEvents.CloseDocker()

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub OffsetEvent(ByVal iOFWidth As Integer, ByVal iOFStyle As Integer, ByVal iOFLayer As Integer, ByVal iOFColor As System.Drawing.Color)

        Dim dOFDist As Double = 0
        Dim lOFTempToolId As Long = 0
        Dim lOFTempToolState As Long = 0
        Dim sTemp As String

        Try

            'Make sure text box is not empty
            If frmDocker.txtOF.Text = "" Then
                sMsg = My.Resources.str902
                iResponse = CustomBox(sMsg, 1)
                frmDocker.txtOF.Focus()
                Exit Sub
            End If

            'save value to global variable
            gdPrevOffsetDist = frmDocker.txtOF.Text

            dOFDist = frmDocker.txtOF.Text / udtGlobal.dUnits

            'Set command line text
            frmEditor.lblCmd.Text = My.Resources.str901

            'Start Offset Tool and Send Offset Parameters
            frmEditor.CAD1.FixedDistOffsetTool(dOFDist, iOFColor, iOFLayer, iOFStyle, iOFWidth)

            lOFTempToolId = gActiveCAD.GetCurrentToolId()
            lOFTempToolState = gActiveCAD.GetCurrentToolState()

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub RadialCopyEvent()

        'Copy entity along circular path
        Dim dDeg As Double = 0
        Dim iNumCopies As Integer = 0

        If frmDocker.txtRCDeg.Text = "" Then
            sMsg = My.Resources.str952
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Both boxes are checked before the radial copy tool starts, so an empty box leaves the
        ' current tool unchanged.
        If frmDocker.txtRCCopies.Text = "" Then
            sMsg = My.Resources.str953
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        Try
            dDeg = frmDocker.txtRCDeg.Text
        Catch ex As Exception
            sMsg = My.Resources.str952
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End Try
        Try
            iNumCopies = frmDocker.txtRCCopies.Text
        Catch ex As Exception
            sMsg = My.Resources.str953
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End Try

        ' The tool is started before its dialogs are turned off and its span and count are set.
        gActiveCAD.RadialCopyTool()
        gActiveCAD.SetUseToolDialogs(False)

        'Set Degrees Span in Circle Data
        gActiveCAD.SetRadCopySpanAngle(dDeg)

        'Set Number of Copies
        gActiveCAD.SetRadCopyNumCopies(iNumCopies)

        'Used to manage User Tools routines
        glToolID = gActiveCAD.GetCurrentToolId()

        'Hide the docker
        frmDocker.Hide()

        'Set command line text
        frmEditor.lblCmd.Text = My.Resources.str951

    End Sub
    Friend Sub RotateByAngleEvent(ByVal iRotateDirection As Integer)
        'iRotateDirection variable values: 0 = counter clockwise, 1 = clockwise

        Dim dAngle As Double = 0
        Dim sTemp As String

        Try

            ' A typed angle other than 0 takes priority over the direction index. AndAlso keeps
            ' the numeric compare from running on an empty box. Non-numeric text throws and is
            ' logged by the Catch.
            If frmDocker.txtRA.Text <> "" AndAlso frmDocker.txtRA.Text <> 0 Then
                dAngle = frmDocker.txtRA.Text
            Else
                Select Case iRotateDirection
                    Case -1
                        sMsg = "Please enter rotate direction"
                        iResponse = CustomBox(sMsg, 1)
                        Exit Sub
                    Case Is <> -1
                        ' Preset index n gives 45 * (n + 1) degrees. For example, index 3 gives
                        ' 180. Indexes outside 0 to 6 leave the angle at 0.
                        Select Case iRotateDirection
                            Case 0
                                dAngle = 45
                            Case 1
                                dAngle = 90
                            Case 2
                                dAngle = 135
                            Case 3
                                dAngle = 180
                            Case 4
                                dAngle = 225
                            Case 5
                                dAngle = 270
                            Case 6
                                dAngle = 315
                        End Select
                End Select

            End If

            'Convert to radians 
            dAngle = DEG2RAD(dAngle)

            ' Nothing is rotated when the selection is empty, but the docker still closes and the
            ' tool is cleared.
            If gActiveCAD.IsAnythingSelected() Then

                'Perform rotate
                RotateSelectedBP(gdpP0, dAngle)

            End If

            gActiveCAD.RedrawTool()

            'Close the docker
            CADMouseEvents.CloseDocker()

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

            glCurrUserTool = ToolNull

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub RotateByUnitsEvent(ByVal iRotateDirection As Integer)
        'iRotateDirection variable values: 0 = counter clockwise, 1 = clockwise

        Dim dRotDist As Double = 0.0#
        Dim dAngle As Double = 0.0#
        Dim sTemp As String

        Try

            'Make sure text box is not empty
            If frmDocker.txtRU.Text = "" Then
                sMsg = My.Resources.str1115
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            dRotDist = frmDocker.txtRU.Text / udtGlobal.dUnits

            'Get Rotate Angle
            If iRotateDirection = EnumRotateDirection.Clockwise Then
                dAngle = CalcRotationAngle(gdpP0, gdpP1, dRotDist)
                ' Subtracting dAngle twice negates it, so clockwise is a negative angle. For
                ' example, 0.3 radians becomes -0.3. Any direction other than these two leaves the
                ' angle at 0.
                dAngle = dAngle - dAngle - dAngle
            ElseIf iRotateDirection = EnumRotateDirection.CounterClockwise Then
                dAngle = CalcRotationAngle(gdpP0, gdpP1, dRotDist)
            End If

            'Perform rotate
            RotateSelectedBP(gdpP0, dAngle)

            gActiveCAD.RedrawTool()

            'Close the docker
            CADMouseEvents.CloseDocker()

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

            glCurrUserTool = ToolNull

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub

    Friend Sub DeselectInvalidObjects()

        Dim bOK As Boolean
        Dim lESearchHandle As Long = -1
        Dim lLayer As Long
        Dim bDeselect As Boolean

        'All objects associated with the offset and the primary offset must be
        'on the same layer.  otherwise, the exe will break down.
        gActiveCAD.First(lESearchHandle)

        'Deselect invalid objects
        bOK = gActiveCAD.FirstSelected(lESearchHandle)
        While bOK

            'Get current layer
            lLayer = gActiveCAD.GetLayer(lESearchHandle)

            'Only select sewlines for adding a seam allowance
            If lLayer <> LayerBuildPatterns Then
                ' Objects not on the build patterns layer are deselected during the walk. Only sew
                ' lines stay selected.
                bOK = gActiveCAD.SetSelected(lESearchHandle, False)
                bDeselect = True
            End If

            bOK = gActiveCAD.NextSelected(lESearchHandle)

        End While

        ' One message covers all deselected objects, however many there were.
        If (bDeselect = True) Then
            sMsg = "Seam allowances can only be added to sew lines.  " &
                    "Some objects were deselected."
            iResponse = CustomBox(sMsg, 1)
        End If

    End Sub
    Friend Sub SegmentEvent()

        'Segment the object
        Dim iNumSegments As Integer

        'Make sure text box is not empty
        If frmDocker.txtSG.Text = "" Then
            sMsg = "Please enter the number of segments."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' The text converts implicitly, so non-numeric input throws and the user is asked again.
        Try
            iNumSegments = frmDocker.txtSG.Text
        Catch ex As Exception
            sMsg = "Please enter the number of segments."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End Try

        'Call tool in module to segment line
        SegmentObjects(iNumSegments)

        'Close the docker
        CADMouseEvents.CloseDocker()

        'Deactivate command line
        frmEditor.lblCmd.Text = ""

    End Sub
    Friend Sub FlipSquareLine()

        'Flip line
        Dim lEntityHandle As Long = -1
        Dim dAngle As Double = DEG2RAD(180)

        ' Clears the selection so only the last entity in the database is rotated.
        gActiveCAD.DeSelectAll()

        'Select last object in database
        gActiveCAD.Last(lEntityHandle)

        'Select only the last object in database
        gActiveCAD.SetSelected(lEntityHandle, True)

        If gActiveCAD.IsAnythingSelected() Then

            'Perform rotate
            RotateSelectedBP(gdpP0, dAngle)

        End If

        ' Clears the selection so later tools do not act on the flipped line.
        gActiveCAD.DeSelectAll()

        gActiveCAD.RedrawTool()

    End Sub
    Friend Sub SquareLineEvent(ByVal iRotateDirection As Integer)

        'Calculate the points for a square corner and draw the line in a clockwise direction
        Dim dDist As Double = 0
        Dim dAngle As Double = 0
        Dim bDeSel As Boolean = False
        'iRotateDirection variable values: 0 = counter clockwise, 1 = clockwise
        Dim sTemp As String

        Try

            iRotateDirection = 0

            'Make sure text box is not empty
            If frmDocker.txtSQ.Text = "" Then
                sMsg = My.Resources.str1302
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            'Get Rotate Angle
            dAngle = DEG2RAD(90)
            dDist = frmDocker.txtSQ.Text / udtGlobal.dUnits

            'Locate the next point along the line in the drawing path
            GetPointBP(glEHandle0, 1, gdpP1)

            ' If point 1 coincides with P0, point 0 is used, so P0 to P1 has a direction.
            If (gdpP1.X = gdpP0.X And gdpP1.Y = gdpP0.Y) Then
                GetPointBP(glEHandle0, 0, gdpP1)
            End If

            'Locate P2 between P0 and P1
            Locate(gdpP0, gdpP1, dDist, gdpP2)

            'Locate P2 at desired distance from savedPt
            LinePt(gdpP0, gdpP2, dDist, dAngle, gdpP2)

            'Draw the square line
            AddLineBP(gdpP0, gdpP2)

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

            'Deselect object after square line added
            bDeSel = gActiveCAD.DeSelectAll()

            'Reset the square line text box
            Select Case udtGlobal.iUnits
                Case CADUnitsUs
                    frmDocker.txtSQ.Text = ".25"
                Case CADUnitsMetric
                    ' The metric default is 0.25 in drawing units scaled back to display units. If
                    ' dUnits were 10, the box would show 2.5.
                    frmDocker.txtSQ.Text = (0.25 * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub PropertiesEvent(ByVal TempType As Integer, ByVal TempColor As System.Drawing.Color, ByVal TempWidth As Integer, ByVal TempStyle As Integer)

        'Ask user if they want to save values for the displayed presets
        If frmDocker.chkPRDefaults.Checked = True Then

            'Save values to the presets
            Obj.Type = TempType
            Obj.Color = TempColor
            Obj.Width = TempWidth
            Obj.Style = TempStyle

            'Change properties of default layers in CAD3 DLL
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            gActiveCAD.SetLineType(-1, Obj.Style)

            'Update frmEditor layer properties
            frmEditor.sbColorEdit.EditValue = Obj.Color
            frmEditor.sbcboWidth.EditValue = Obj.Width

            ' The style combo is set from the same list the editor uses, indexed by the current
            ' line style.
            frmEditor.sbcboStyle.EditValue = frmEditor.ricboStyle.Items.Item(GetLineStyle)

            'Save to configuration file
            UpdateSettings()

            'Display message
            sMsg = "Settings have been saved."
            iResponse = CustomBox(sMsg, 1)

        End If

    End Sub
    Friend Sub ScaleEvent(ByVal iScaleDirection As Integer)

        Dim dScale As Point2d
        Dim lEntityHandle As Long
        Dim sTemp As String

        Try
            Select Case iScaleDirection
                Case EnumScaleDirection.Up
                    ' Up uses 100 minus the percentage and Down uses 100 plus it. With 10, Up
                    ' gives a factor of 0.9 and Down gives 1.1.
                    dScale.X = (100 - frmDocker.txtSZ0.Text) / 100
                    dScale.Y = (100 - frmDocker.txtSZ1.Text) / 100
                Case EnumScaleDirection.Down
                    dScale.X = (100 + frmDocker.txtSZ0.Text) / 100
                    dScale.Y = (100 + frmDocker.txtSZ1.Text) / 100
            End Select

            ' The raw percentages are kept for later use, not the computed factors.
            gdpScaleValues.X = frmDocker.txtSZ0.Text
            gdpScaleValues.Y = frmDocker.txtSZ1.Text

            If gActiveCAD.IsAnythingSelected() Then

                gActiveCAD.FirstSelected(lEntityHandle)
                gActiveCAD.GetKind(lEntityHandle)

                ' The scale centre is the centre of the first selected entity, written into gdpP0.
                gActiveCAD.ComputeCenter(lEntityHandle, gdpP0.X, gdpP0.Y)

                ScaleSelectedBP(gdpP0, dScale)

                gActiveCAD.RedrawTool()

            End If

            'Close the docker
            CADMouseEvents.CloseDocker()

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub SelectionEvent()

        'indicate that it is time to end the docker event
        gbDockerSelect = False

        'close the docker
        frmDocker.Hide()

        'Reset current CADMouseEvent to earlier value
        glCurrUserTool = glPrevUserTool

        ' These tool ids reopen the docker with their prompt. Any other tool continues through
        ' ProcessCommands.
        Select Case glCurrUserTool
            Case 2053
                frmEditor.lblCmd.Text = My.Resources.str405
                CADMouseEvents.ShowDocker()
            Case 2223
                frmEditor.lblCmd.Text = My.Resources.str1252
                CADMouseEvents.ShowDocker()
            Case 2226
                frmEditor.lblCmd.Text = My.Resources.str1243
                CADMouseEvents.ShowDocker()
            Case Else
                'Begin other docker events
                ProcessCommands()
        End Select


    End Sub
    Friend Sub TextChangeEvent()

        Dim bOK As Boolean
        Dim lESearchHandle As Long = -1
        Dim iEntityKind As Long
        Dim iColor As Boolean = False
        Dim bSize As Boolean = False
        Dim bStyle As Boolean = False
        Dim bAngle As Boolean = False
        Dim sTemp As String

        Try

            ' White means no color change, so text cannot be set to white from this panel.
            If (frmDocker.cboTEColorEdit.Color <> System.Drawing.Color.White) Then
                udtText.TextColor = frmDocker.cboTEColorEdit.Color
                iColor = True
            End If

            If (frmDocker.cboTEChangeFont.Text <> "") Then
                udtText.FontName = Trim(frmDocker.cboTEChangeFont.Text)
                bStyle = True
            End If

            If (frmDocker.cboTEChangeHeight.Text <> "") Then
                ' The height is divided by dUnits and the angle is converted to radians before
                ' either is stored in udtText.
                udtText.TextHeight = frmDocker.cboTEChangeHeight.Text / udtGlobal.dUnits
                bSize = True
            End If

            If (frmDocker.txtTEChangeRotation.Text <> "") Then
                udtText.TextAngle = frmDocker.txtTEChangeRotation.Text
                udtText.TextAngle = gActiveCAD.ToRadians(udtText.TextAngle)
                bAngle = True
            End If

            bOK = gActiveCAD.First(lESearchHandle)
            bOK = gActiveCAD.FirstSelected(lESearchHandle)

            While (bOK)

                iEntityKind = gActiveCAD.GetKind(lESearchHandle)

                ' Only text entities are changed. Other kinds in the selection are skipped.
                If (iEntityKind = gp.EntityKindText) Then

                    'Change Font
                    If (bStyle) Then
                        gActiveCAD.SetTextFont(lESearchHandle, udtText.FontName)
                    End If

                    'Change TextHeight
                    If (bSize) Then
                        gActiveCAD.SetTextHeight(lESearchHandle, udtText.TextHeight)
                    End If

                    'Change Rotation Angle
                    If (bAngle) Then
                        gActiveCAD.SetTextAngle(lESearchHandle, udtText.TextAngle)
                    End If

                    'Change Text Color
                    If (iColor) Then
                        gActiveCAD.SetColor(lESearchHandle, udtText.TextColor)
                    End If

                    'Change to Text Layer
                    gActiveCAD.SetLayer(lESearchHandle, LayerCustomText)

                End If

                bOK = gActiveCAD.NextSelected(lESearchHandle)

            End While

            'Clear current global user tool value
            'to allow other global tools to be active again
            glToolID = ToolNull
            glCurrUserTool = ToolNull

            'Close the docker
            CADMouseEvents.CloseDocker()

            'Deactivate command line
            frmEditor.lblCmd.Text = ""

        Catch ex As Exception

            sTemp = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sTemp, ex)

        End Try

    End Sub
    Friend Sub SpecEvent()

        'Add specification to CAD file
        Dim sMeasurement As String

        'Make sure measurement is not blank
        If frmDocker.txtSK.Text = "" Then

            sMsg = "Please enter measurement."
            iResponse = CustomBox(sMsg, 1)

            frmDocker.txtSK.Focus()

            Exit Sub

        End If

        'Make sure text height is not blank
        If frmDocker.txtSKTextHeight.Text = "" Then

            sMsg = "Please enter text height."
            iResponse = CustomBox(sMsg, 1)

            frmDocker.txtSKTextHeight.Focus()

            Exit Sub

        End If

        'Set measurement
        sMeasurement = frmDocker.txtSK.Text

        'Set text height
        'Converted from global units for metric
        Try
            udtText.DimTextHeight = frmDocker.txtSKTextHeight.Text / udtGlobal.dUnits
        Catch ex As Exception
            sMsg = "Please enter text height."
            iResponse = CustomBox(sMsg, 1)
            frmDocker.txtSKTextHeight.Focus()
            Exit Sub
        End Try
        gActiveCAD.SetDimTextHeight(-1, udtText.DimTextHeight)

        'Specify text to add to file
        gActiveCAD.SetDimOverwriteString(-1, sMeasurement)

    End Sub

End Module
