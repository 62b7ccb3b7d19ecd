' Draws pattern markings into the active CAD drawing held in gActiveCAD: straight and arc marks,
' small circle, square, cross and star symbols, grainline arrows, kick pleats and knee lines. It
' also runs whole-layer edits such as align, move, rotate, scale, flip, seam allowance and layer
' changes. Most drawing helpers follow one pattern: an Add*BP helper adds the entity,
' gActiveCAD.Last is asked for a handle, and only when that call succeeds is the entity made
' current and recoloured. Layer edits select through a temporary selection filter, act on that
' selection, then clear the filter, deselect and redraw. Shared inputs are module-level globals
' such as udtSetting, udtMeas, the colour values, gsPieceName and gdSloperXOffset/gdSloperYOffset.
' GetSelectedLengths and the symbol-name readers walk the current selection and write the result
' to the main form's status caption.
Imports System.Math
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Module modMarkings

    ''' <summary>
    ''' Holds the result of the most recent CAD call made by any method in this module; each method
    ''' reads it right after setting it, so no value carries meaning between calls.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Selects every entity on layer lLayerNum and passes the four points unchanged to
    ''' AlignSelectedBP, which does the actual alignment; nothing happens to the drawing when
    ''' SelectAll reports failure.
    ''' </summary>
    Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d,
                            ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)

        Try

            ' Preview mode is switched off and any earlier selection dropped first, so SelectAll
            ' below starts from nothing and picks up only what the filter allows.
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            ' The layer is set and the filter is restricted to lLayerNum, with -1 in every other
            ' filter slot, and then turned on; SelectAll then picks only that layer's entities.
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            ' The Boolean from SelectAll gates the align call, so an empty layer leaves the
            ' drawing untouched but still runs the cleanup below.
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then

                Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)

            End If
            ' The filter must be cleared and deactivated again; otherwise any later SelectAll
            ' anywhere in the program would stay limited to this layer. Preview mode is turned
            ' back on last.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            ' On any exception the cleanup above is skipped, so the filter and preview mode may
            ' stay as set; the method name is passed to GeneralError for reporting.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Builds a seam allowance of width udtSetting.SeamAll around the entities on layer lLayerNum
    ''' that also have colour lLayerColor; the new allowance goes onto the same layer in colour
    ''' colSeams, and Mitre is passed through to the CAD call.
    ''' </summary>
    Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As System.Drawing.Color, ByVal Mitre As Boolean)

        Dim lSeamLayer As Integer
        Dim lSeamColor As System.Drawing.Color

        Try

            lSeamLayer = lLayerNum
            lSeamColor = colSeams

            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Unlike the other layer edits, this filter also carries lLayerColor, so an entity on
            ' the right layer in another colour is not selected and gets no allowance.
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, lLayerColor, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            ' The seam colour and layer are set before the create call so the allowance entities
            ' it produces take them on.
            gActiveCAD.SetSeamAllowanceColor(lSeamColor)
            gActiveCAD.SetSeamAllowanceLayer(lSeamLayer)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then

                gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)

            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Selects layer lLayerNum and hands the two points to MoveSelectedBP; the filter bracket
    ''' matches AlignPieces, apart from not switching preview mode off at the start.
    ''' </summary>
    Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByVal MovePt1 As Point2d, ByVal MovePt2 As Point2d)

        Try
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            ' The move is gated on IsAnythingSelected rather than on the SelectAll return value
            ' held in bReturnVal.
            If gActiveCAD.IsAnythingSelected Then

                Call MoveSelectedBP(MovePt1, MovePt2)

            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Moves every entity on layer lLayerNum by passing p0 and MovePt to MoveSelectedBP, so the
    ''' displacement is MovePt's own coordinates; TestRectangle calls it with (-25, 0) for layer 9.
    ''' </summary>
    Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByVal MovePt As Point2d)

        Dim p0 As Point2d

        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected = True Then
                ' p0 is never assigned; Point2d is used as a value type here (fields are set
                ' without New), so p0 has zero coordinates and acts as the origin of the move.
                Call MoveSelectedBP(p0, MovePt)
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            ' For layers 1 and 9 only, the move is also recorded in the global sloper offsets, and
            ' each call overwrites the previous offsets instead of adding to them. Example: MovePt
            ' (-25, 0) sets gdSloperXOffset to -25 and gdSloperYOffset to 0.
            If lLayerNum = 1 Or lLayerNum = 9 Then
                gdSloperXOffset = MovePt.X
                gdSloperYOffset = MovePt.Y
            End If
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Works on the global handle glEHandle0, so the caller must store the target entity's handle
    ''' there first; lLineType is passed to the CAD call unchanged.
    ''' </summary>
    Friend Sub SetLineType(ByVal lLineType As Integer)

        gActiveCAD.SetCurrentEntity(glEHandle0)
        gActiveCAD.SetLineType(glEHandle0, lLineType)

    End Sub

    ''' <summary>
    ''' Adds one line from dpP0 to dpP1 and colours it colMarking; DrawDiamondMarking builds its
    ''' shape from six calls to this method.
    ''' </summary>
    Friend Sub DrawMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        ' lEHandle0 starts at -1 and is filled by Last; the colour is set only when Last returns
        ' True, so if that call fails the line keeps whatever colour the drawing was using.
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub DrawArcMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub DrawNotch(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub DrawWaistline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' Draws a single dart leg from DartPoint to dpP1 in colMarking. All four DartType/PieceType
    ''' combinations currently add the same line, so the branches differ only in their labels.
    ''' </summary>
    Friend Sub DrawDartLegNew(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d,
                            ByVal DartType As Integer, ByVal PieceType As Integer)

        '//***************************************************
        '//draws the dart legs on a straight dart
        '//***************************************************

        Dim lEHandle0 As Long
        Dim lLineType As Integer

        lEHandle0 = -1

        ' For a DartType or PieceType other than 0 or 1 no line is added, yet the Last lookup
        ' below still runs and colours whichever entity it returns.
        Select Case DartType
            Case 0 '//if the dart is straight

                Select Case PieceType
                    Case 0 '//if this is a front piece

                        Call AddLineBP(DartPoint, dpP1)

                    Case 1 '//if this is a back piece

                        Call AddLineBP(DartPoint, dpP1)

                End Select

            Case 1 '//if the dart is slanted

                Select Case PieceType
                    Case 0 '//if this is a front piece

                        Call AddLineBP(DartPoint, dpP1)

                    Case 1 '//if this is a back piece

                        Call AddLineBP(DartPoint, dpP1)

                End Select
        End Select

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Adds a three-point arc through dpP0, dpP1 and dpP2 by way of AddArcBP and colours it
    ''' colMarking.
    ''' </summary>
    Friend Sub DrawCurvedUpperDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)

        Dim lEHandle0 As Long

        Dim lLineType As Integer

        lEHandle0 = -1

        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Same as DrawMarkings, except that the line is coloured colDartLeg; DrawWaistDartLeg and
    ''' DrawDartCenter below use the same colour.
    ''' </summary>
    Friend Sub DrawDartLeg(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Draws the line from DartPoint to dpP1 in colMarking, matching DrawMarkings apart from the
    ''' parameter name.
    ''' </summary>
    Friend Sub DrawWaistPleat(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Draws a waist dart leg in colDartLeg, identical in effect to DrawDartLeg.
    ''' </summary>
    Friend Sub DrawWaistDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Draws the dart centre line in colDartLeg.
    ''' </summary>
    Friend Sub DrawDartCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Adds a line in colMarking and then sets line type 41 on it; DrawBoningCenter uses the same
    ''' type with colDartLeg instead.
    ''' </summary>
    Friend Sub DrawPleatCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long
        Dim lLineType As Integer

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
            gActiveCAD.SetLineType(lEHandle0, 41)
        End If

    End Sub

    ''' <summary>
    ''' Adds the line in colMirrorLine; DrawCB below does exactly the same, so front and back centre
    ''' lines look alike in the drawing.
    ''' </summary>
    Friend Sub DrawCF(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMirrorLine)
        End If

    End Sub

    Friend Sub DrawCB(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMirrorLine)
        End If

    End Sub

    ''' <summary>
    ''' The four hemline helpers differ only in adding a line or an arc; all colour the result
    ''' colMarking. The kick-pleat methods build their outlines from DrawHemlineSeam.
    ''' </summary>
    Friend Sub DrawHemline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' The arc passes through dpP0, dpP1 and dpP2 in that order, as given to AddArcBP.
    ''' </summary>
    Friend Sub DrawHemlineCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub DrawHemlineSeam(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub DrawHemlineSeamCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d,
                                    ByVal dpP2 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' Draws a grainline from dpP0 to dpP1 in colGrainline with an arrowhead at each end; nothing
    ''' at all is drawn while the global gbDGOverride is True.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        Dim EndArrowLength As Double
        Dim iArrowFlag As Integer

        lEHandle0 = -1

        If Not gbDGOverride Then

            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lEHandle0)
            If bReturnVal = True Then
                gActiveCAD.SetCurrentEntity(lEHandle0)
                gActiveCAD.SetColor(lEHandle0, colGrainline)
                ' The arrowheads are drawn only when the shaft's handle was found, so a failed
                ' Last call leaves a bare line with no arrows.
                Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a grainline turned by dAngle about its own midpoint, keeping its length, with
    ''' arrowheads in colGrainline; like DrawGrainline it returns early when gbDGOverride is True.
    ''' </summary>
    Friend Sub DrawBiasGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dAngle As Double)

        Dim lEHandle0 As Long

        Dim EndArrowLength As Double
        Dim iArrowFlag As Integer
        Dim dDistance As Double
        Dim dpOriginPt As Point2d
        Dim iIncrement As Double
        Dim dAngleConv As Double


        Dim lCount0 As Integer
        lEHandle0 = -1

        If gbDGOverride Then
            Exit Sub
        End If

        ' The original length and midpoint are taken before either end is moved, so both new ends
        ' are measured from the same centre.
        dDistance = LINELENGTH(dpP0, dpP1)

        Call LocateMid(dpP0, dpP1, dpOriginPt)

        iIncrement = dDistance / 2.0
        dAngleConv = -dAngle
        ' Each end is replaced by the point LinePt returns at half the length from the midpoint
        ' with the angle negated; dpP0 and dpP1 are ByVal, so the caller's points stay unchanged.
        ' Example: ends (0,0) and (4,0) give midpoint (2,0) and a half length of 2 for both ends.
        Call LinePt(dpOriginPt, dpP0, iIncrement, dAngleConv, dpP0)

        iIncrement = dDistance / 2.0
        dAngleConv = -dAngle
        Call LinePt(dpOriginPt, dpP1, iIncrement, dAngleConv, dpP1)

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            ' The shaft gets SetBiasLineXData instead of a colour call here; only the arrowheads
            ' receive colGrainline explicitly.
            Call SetBiasLineXData(lEHandle0)
            Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        End If

    End Sub

    ''' <summary>
    ''' Adds two two-line arrowheads, one at each end of the segment dpP0 to dpP1, every wing
    ''' coloured LayerColor. Each head is built from a base point and a point 0.25 further along the
    ''' line, with wings turned by +gd45Angle and -gd45Angle.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal LayerColor As System.Drawing.Color)

        Dim dpP2, dpP3, dpP4, dpP5 As Point2d
        Dim lEHandle0 As Long
        Dim dDistance As Double
        Dim iIncrement As Double
        Dim dAngleConv As Double

        lEHandle0 = -1

        ' dDistance has not been given a value in this method at this point, so this call and the
        ' one for the far end below both receive 0, and iIncrement becomes 0.25.
        Call Locate(dpP0, dpP1, dDistance, dpP2)

        iIncrement = dDistance + 0.25

        Call Locate(dpP0, dpP1, iIncrement, dpP3)

        iIncrement = 0.25
        ' Both wings use length 0.25; only the sign of gd45Angle differs, which puts them on
        ' opposite sides of the shaft.
        Call LinePt(dpP2, dpP3, iIncrement, gd45Angle, dpP4)

        iIncrement = 0.25
        dAngleConv = -gd45Angle
        Call LinePt(dpP2, dpP3, iIncrement, dAngleConv, dpP5)

        '//add arrowhead point 2
        Call AddLineBP(dpP2, dpP4)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, LayerColor)
        End If

        '//add arrowhead point 3
        Call AddLineBP(dpP2, dpP5)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, LayerColor)
        End If

        ' The second head repeats the same steps with the end points swapped, so it sits at dpP1
        ' and opens the other way.
        Call Locate(dpP1, dpP0, dDistance, dpP2)

        '//find top of arrow
        iIncrement = dDistance + 0.25
        Call Locate(dpP1, dpP0, iIncrement, dpP3)

        '//find vertex
        iIncrement = 0.25
        Call LinePt(dpP2, dpP3, iIncrement, gd45Angle, dpP4)

        '//find other vertex
        iIncrement = 0.25
        dAngleConv = -gd45Angle
        Call LinePt(dpP2, dpP3, iIncrement, dAngleConv, dpP5)

        '//add arrowhead point 1
        Call AddLineBP(dpP2, dpP4)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, LayerColor)
        End If

        '//add arrowhead point 2 (top)
        Call AddLineBP(dpP2, dpP5)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, LayerColor)
        End If

    End Sub


    ''' <summary>
    ''' Adds a circle from dpP0 and dpP1 through AddCircleBP and colours it colMarking; the caller
    ''' picks the size through dpP1.
    ''' </summary>
    Friend Sub DrawCircleMarking(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Places the second point 0.125 straight below the centre and passes both to AddCircleBP;
    ''' DrawDOGS and DrawBustPt use the same 0.125 offset.
    ''' </summary>
    Friend Sub CircleMarking(ByVal dpP0 As Point2d)

        Dim lEHandle0 As Long
        Dim dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.125

        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same as CircleMarking with the offset reduced to 0.06; FilledEaseCircleMarking and
    ''' EaseRectangleMarking share this 0.06 size.
    ''' </summary>
    Friend Sub EaseCircleMarking(ByVal dpP0 As Point2d)

        Dim lEHandle0 As Long
        Dim dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.06

        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the 0.06 circle and then a plus sign through its centre whose arms reach 0.06 each
    ''' way, so the cross spans the same width as the circle's offset on both sides.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.06
        Call AddCircleBP(CenterPt, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.06
        ' dpP1 is reused from the circle step; both of its coordinates are reassigned here so
        ' nothing of the old value survives.
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If


    End Sub


    ''' <summary>
    ''' Draws a square of side 0.12 centred on CenterPt as four separate coloured lines: top, left,
    ''' right and bottom.
    ''' </summary>
    Friend Sub EaseRectangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y + 0.06
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X - 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X + 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y - 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If


    End Sub

    Friend Sub FilledCircleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddCircleBP(CenterPt, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If


    End Sub

    ''' <summary>
    ''' Draws an X of two diagonals through CenterPt, each ending 0.125 from the centre in both X
    ''' and Y; XMarking further down produces the same entities.
    ''' </summary>
    Friend Sub DrawXMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Draws a square of side 0.25 centred on CenterPt from four lines, each coloured colMarking
    ''' once its handle is found.
    ''' </summary>
    Friend Sub RectangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' Adds a 2 by 2 test square with two text lines on layer 214, placed to the right of the
    ''' existing drawing, then zooms to everything and calls CreateBlocks on gActiveCAD.
    ''' </summary>
    Friend Sub PrintRectangle()
        Dim dpP0, dpP1, dpP2, dpP3, dpP4 As Point2d

        ' The lines below are not recoloured one by one, so they depend on this current layer and
        ' colour being set before AddLineBP runs.
        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colMarking)

        ' When the drawing is empty, or SelectAll fails, dpP0 keeps zero coordinates and the
        ' square is centred on the origin.
        If Not gActiveCAD.IsDrawingEmpty Then
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP3, dpP4)

                ' dpP4 is the second point GetCurrentZoomBP returns after zooming to the
                ' selection. Example: if its X is 30, the centre goes to (31, 0) and the square
                ' spans X 30 to 32.
                dpP0.X = dpP4.X + 1
                dpP0.Y = 0
            End If
        End If

        ' Every edge runs from -1 to +1 around dpP0, giving sides 2 units long.
        dpP1.X = dpP0.X - 1
        dpP1.Y = dpP0.Y + 1
        dpP2.X = dpP0.X + 1
        dpP2.Y = dpP0.Y + 1
        Call AddLineBP(dpP1, dpP2)

        '//draw the line from top to bottom
        dpP1.X = dpP0.X - 1
        dpP1.Y = dpP0.Y + 1
        dpP2.X = dpP0.X - 1
        dpP2.Y = dpP0.Y - 1
        Call AddLineBP(dpP1, dpP2)

        '//draw the line from top to bottom
        dpP1.X = dpP0.X + 1
        dpP1.Y = dpP0.Y + 1
        dpP2.X = dpP0.X + 1
        dpP2.Y = dpP0.Y - 1
        Call AddLineBP(dpP1, dpP2)

        '//draw the line from left to right
        dpP1.X = dpP0.X - 1
        dpP1.Y = dpP0.Y - 1
        dpP2.X = dpP0.X + 1
        dpP2.Y = dpP0.Y - 1
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = dpP0.X - 0.5
        dpP1.Y = dpP0.Y
        ' gsPieceName is used here only as a text holder, so after this method it holds the second
        ' label; DrawSloperMarkings prints whatever gsPieceName holds.
        gsPieceName = "Print Test"
        Call AddText(dpP1, gsPieceName, 0, udtText.TextHeight)
        dpP1.Y = dpP0.Y - 0.25
        gsPieceName = "2 in (5 cm)"
        Call AddText(dpP1, gsPieceName, 0, udtText.TextHeight)


        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()

        ' The drawing is deselected and zoomed to fit before blocks are created from it.
        Call CreateBlocks(gActiveCAD)

    End Sub

    ''' <summary>
    ''' Draws the 0.25 square of RectangleMarking and then adds both diagonals, six lines in all.
    ''' </summary>
    Friend Sub FilledRectangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.125
        ' This line and the next run corner to corner, crossing at CenterPt.
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Builds a diamond from four edges between the top, bottom, left and right points 0.125 from
    ''' CenterPt, then adds the vertical and horizontal axes; each part goes through DrawMarkings
    ''' and so is coloured.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByVal CenterPt As Point2d)

        Dim dpP0, dpP1 As Point2d


        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

        ' The last two calls draw the diamond's axes, which cross at CenterPt.
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 0.125
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Draws a triangle with its apex 0.125 above CenterPt and a base 0.25 wide lying 0.125 below
    ''' it.
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Outlines a front kick pleat at the right of centre with three DrawHemlineSeam lines: a top
    ''' edge at FinLength + KickPleatHeight, an outer edge at X = PleatWidth, and a bottom edge back
    ''' to X = SeamAll.
    ''' </summary>
    Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim dKickPleat As Double
        Dim iHW As Double

        dKickPleat = udtSetting.KickPleatHeight

        ' The hem width enters the pleat's lower edge only when there is a seam allowance; with
        ' SeamAll of 0 the bottom sits at FinLength - CfExtension.
        If udtSetting.SeamAll > 0 Then
            iHW = udtSetting.HemWidth
        Else
            iHW = 0
        End If

        ' Example: FinLength 20, KickPleatHeight 6, SeamAll 0.5, HemWidth 1.5 and CfExtension 0
        ' put the top edge at Y 26 and the bottom edge at Y 18.5.
        dpP0.X = udtSetting.SeamAll
        dpP0.Y = FinLength + dKickPleat
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + dKickPleat
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = udtSetting.PleatWidth
        dpP0.Y = FinLength - iHW - udtSetting.CfExtension
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + dKickPleat
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = udtSetting.PleatWidth
        dpP0.Y = FinLength - iHW - udtSetting.CfExtension
        dpP1.X = udtSetting.SeamAll
        dpP1.Y = FinLength - iHW - udtSetting.CfExtension
        Call DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Outlines the back kick pleat mirrored onto negative X beyond gdBodyWidth, choosing the layer
    ''' and current colour first from giGarmentType; it adds a fourth short vertical line at the
    ''' seam allowance edge.
    ''' </summary>
    Friend Sub DrawBackKickPleat(ByVal FinLength As Double)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        Dim dKickPleat As Double
        Dim iHW As Double

        dKickPleat = udtSetting.KickPleatHeight

        If udtSetting.SeamAll > 0 Then
            iHW = udtSetting.HemWidth
        Else
            iHW = 0
        End If

        ' For garment types not listed, the current layer and colour are left as the caller set
        ' them.
        Select Case giGarmentType
            Case 2, 4, 7

                gActiveCAD.SetLayer(-1, 1)
                gActiveCAD.SetColor(-1, colUBack)

            Case 3, 8

                gActiveCAD.SetLayer(-1, 9)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        ' With CbBackStyle 2 the top edge starts at -gdBodyWidth; otherwise it starts a seam
        ' allowance further out. Example: gdBodyWidth 10, SeamAll 0.5 and PleatWidth 2 give a top
        ' edge from -10.5 to -12.
        Select Case udtStyle.CbBackStyle
            Case 2
                dpP0.X = -gdBodyWidth
            Case Else
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        End Select


        dpP0.Y = FinLength + dKickPleat
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + dKickPleat
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - iHW - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + dKickPleat
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - iHW - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - iHW - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)

        ' This vertical runs at the seam allowance edge from FinLength - CbExtension down by iHW,
        ' so its length is zero when SeamAll is 0.
        dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP0.Y = FinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP1.Y = FinLength - iHW - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Adds up the lengths of the selected lines, arcs and curves, ignores every other kind, and
    ''' writes the total, rounded to three places, to the main form's status caption.
    ''' </summary>
    Friend Sub GetSelectedLengths()

        Dim lEHandle0 As Long
        Dim dEntLenLines As Double
        Dim dEntLenArcs As Double
        Dim dEntLenSplines As Double

        Dim lKind As Long

        Dim lSelCount As Long
        Dim w As Long

        Dim dSelLength As Double
        Dim sTxt As String

        lEHandle0 = -1

        ' The walk is bounded by the selection count taken here; the Boolean that NextSelected
        ' returns is not checked.
        lSelCount = gActiveCAD.GetSelectionCount
        Call gActiveCAD.FirstSelected(lEHandle0)

        For w = 0 To lSelCount - 1

            '//get the kind
            lKind = gActiveCAD.GetKind(lEHandle0)

            ' Each branch sets all three length variables, two of them to zero, so the sum below
            ' adds only the current entity's length.
            Select Case lKind
                Case 1 '//if it is a line

                    Call gActiveCAD.EntityLength(lEHandle0, dEntLenLines)
                    dEntLenArcs = 0
                    dEntLenSplines = 0

                Case 8 '//if it is an arc

                    Call gActiveCAD.EntityLength(lEHandle0, dEntLenArcs)
                    dEntLenLines = 0
                    dEntLenSplines = 0

                Case 3 '//if it is a curve

                    Call gActiveCAD.EntityLength(lEHandle0, dEntLenSplines)
                    dEntLenLines = 0
                    dEntLenArcs = 0

                Case Else

                    dEntLenLines = 0
                    dEntLenArcs = 0
                    dEntLenSplines = 0

            End Select

            ' dSelLength starts at VB's default of 0 for a local Double, so with nothing selected
            ' the caption shows 0.
            dSelLength = dSelLength + dEntLenLines + dEntLenArcs + dEntLenSplines
            Call gActiveCAD.NextSelected(lEHandle0)
        Next w

        ' Outside release mode the inch value is always shown, and the converted value is added
        ' only when udtGlobal.iUnits is 1. Round comes from the System.Math import and rounds
        ' midpoints to even.
        If Not gbReleaseMode Then
            sTxt = Round(dSelLength, 3).ToString & " in"
            If udtGlobal.iUnits = 1 Then
                sTxt = sTxt & " " & Round((dSelLength * udtGlobal.dUnits), 3).ToString & " " & udtGlobal.sUnitsAbr
            End If
        Else
            ' In release mode only the converted figure appears. Example: a total of 3.5 with
            ' dUnits 2.54 shows 8.89 followed by udtGlobal.sUnitsAbr.
            sTxt = Round((dSelLength * udtGlobal.dUnits), 3).ToString & " " & udtGlobal.sUnitsAbr
        End If

        frmMain.sbShowMeas.Caption = sTxt

    End Sub

    ''' <summary>
    ''' Looks through the selection in the gsDrawFrontCAD drawing, rather than gActiveCAD, for the
    ''' first entity of kind 14 and shows its symbol name in the status caption.
    ''' </summary>
    Friend Sub GetFrontSymbolName()

        Dim lEHandle0 As Long
        Dim lKind As Long
        Dim lCount As Long
        Dim y As Long
        Dim sSymName As String

        lEHandle0 = -1
        sSymName = ""

        ' Like GetSelectedLengths, the loop runs on the stored count and stops at the first match
        ' through Exit For.
        lCount = gsDrawFrontCAD.GetSelectionCount
        Call gsDrawFrontCAD.FirstSelected(lEHandle0)

        For y = 0 To lCount - 1
            lKind = gsDrawFrontCAD.GetKind(lEHandle0)
            If lKind = 14 Then
                sSymName = gsDrawFrontCAD.GetSymbolName(lEHandle0)
                Exit For
            End If
            Call gsDrawFrontCAD.NextSelected(lEHandle0)
        Next y

        ' The caption changes only when a symbol (kind 14) was found; the loop stops there. With
        ' nothing selected, lKind stays 0 and the caption keeps its old text.
        If lKind = 14 Then
            frmMain.sbShowMeas.Caption = sSymName
        End If
    End Sub

    ''' <summary>
    ''' Same search as GetFrontSymbolName, run on the gsDrawBackCAD drawing; the caption is likewise
    ''' left alone when no kind 14 entity is found.
    ''' </summary>
    Friend Sub GetBackSymbolName()

        Dim lEHandle0 As Long
        Dim lKind As Long
        Dim lCount As Long
        Dim y As Long
        Dim sSymName As String

        lEHandle0 = -1
        sSymName = ""

        lCount = gsDrawBackCAD.GetSelectionCount
        Call gsDrawBackCAD.FirstSelected(lEHandle0)

        For y = 0 To lCount - 1
            lKind = gsDrawBackCAD.GetKind(lEHandle0)
            If lKind = 14 Then
                sSymName = gsDrawBackCAD.GetSymbolName(lEHandle0)
                Exit For
            End If
            Call gsDrawBackCAD.NextSelected(lEHandle0)
        Next y

        If lKind = 14 Then
            frmMain.sbShowMeas.Caption = sSymName
        End If
    End Sub

    ''' <summary>
    ''' Places a circle marking at the bust point, with the second point 0.125 below it, coloured
    ''' colMarking.
    ''' </summary>
    Friend Sub DrawBustPt(ByVal BustAdj As Double)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        ' giFBodySide of 1 puts the point at +BustPoint on X; any other value mirrors it to
        ' -BustPoint. Y is the same either way.
        If giFBodySide = 1 Then
            dpP0.X = udtMeas.BustPoint
            dpP0.Y = udtMeas.Cf + 2.75 - udtMeas.BustDepth + BustAdj
        Else
            dpP0.X = -udtMeas.BustPoint
            dpP0.Y = udtMeas.Cf + 2.75 - udtMeas.BustDepth + BustAdj
        End If

        ' Example: Cf 15, BustDepth 10 and BustAdj 0 give Y = 15 + 2.75 - 10 = 7.75, so dpP1 sits
        ' at Y 7.625.
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.125
        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the entities on layer lLayerNum about a vertical line through the centre of their
    ''' zoom window, then restores the previous view and sets glCurrUserTool to 0.
    ''' FlipSelectedVertical below does the same thing.
    ''' </summary>
    Friend Sub FlipSelected(ByVal lLayerNum As Integer)

        Dim pFdpP0 As Point2d
        Dim pFdpP1 As Point2d
        Dim pFdpP2 As Point2d
        Dim pFdpP3 As Point2d

        Try

            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                ' Zooming to the selection first makes the two window corners GetCurrentZoomBP
                ' returns bound the selected entities, so their midpoint is the centre of the
                ' pieces.
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(pFdpP0, pFdpP1)
                ' Example: window corners (0,0) and (10,4) give centre (5,2), and the axis runs
                ' from (5,2) to (5,3).
                pFdpP2.X = pFdpP0.X + (pFdpP1.X - pFdpP0.X) / 2
                pFdpP2.Y = pFdpP0.Y + (pFdpP1.Y - pFdpP0.Y) / 2
                pFdpP3.X = pFdpP2.X
                pFdpP3.Y = pFdpP2.Y + 1.0
                ' Because the axis is vertical, points swap sides along X only: a point at centre
                ' X + 3 ends up at centre X - 3, and Y stays unchanged.
                Call MirrorSelectedBP(pFdpP2, pFdpP3, False)

            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            ' ZoomPreviousTool undoes the zoom-to-selection above, so the user's view is restored
            ' rather than left fitted to the pieces.
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the whole drawing about a vertical line through its centre; the selection comes from
    ''' CADAll.SelectAll with no layer filter, and the view ends zoomed to everything.
    ''' </summary>
    Friend Sub FlipVerticalForPrint()

        Dim pFdpP0 As Point2d
        Dim pFdpP1 As Point2d
        Dim pFdpP2 As Point2d
        Dim pFdpP3 As Point2d

        Try

            gActiveCAD.SetPreviewMode(False)

            ' The mirror step depends on this call having left entities selected in gActiveCAD;
            ' IsAnythingSelected is checked because no result is returned here.
            Call CADAll.SelectAll()

            If gActiveCAD.IsAnythingSelected = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(pFdpP0, pFdpP1)
                pFdpP2.X = pFdpP0.X + (pFdpP1.X - pFdpP0.X) / 2
                pFdpP2.Y = pFdpP0.Y + (pFdpP1.Y - pFdpP0.Y) / 2
                pFdpP3.X = pFdpP2.X
                pFdpP3.Y = pFdpP2.Y + 1.0
                Call MirrorSelectedBP(pFdpP2, pFdpP3, False)
            End If

            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Selects layer lLayerNum and passes dpP0 and ScalePoint to ScaleSelectedBP; it ends by
    ''' zooming to everything instead of redrawing.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal ScalePoint As Point2d)

        Try

            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Draws a line in colMarking with a 0.125 CircleMarking circle at each end.
    ''' </summary>
    Friend Sub DrawDOGS(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        ' CircleMarking already colours its circle; the Last lookup after each call repeats that
        ' colouring on the same kind of entity.
        Call CircleMarking(dpP0)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        Call CircleMarking(dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Moves every entity on lOldLayerNum to lNewLayerNum, keeping its colour; unlike ChangeLayers
    ''' it does not touch preview mode or catch exceptions, and it ends zoomed to everything.
    ''' </summary>
    Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)

        Dim lEHandle0 As Long
        Dim bSetVal As Boolean

        lEHandle0 = -1

        gActiveCAD.DeSelectAll()

        gActiveCAD.SetSelectionFilter(-1, lOldLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bReturnVal = gActiveCAD.SelectAll()

        If bReturnVal = True Then

            ' The walk continues while FirstSelected/NextSelected return True, so it ends on its
            ' own after the last selected entity.
            bSetVal = gActiveCAD.FirstSelected(lEHandle0)
            Do While bSetVal = True
                gActiveCAD.SetLayer(lEHandle0, lNewLayerNum)
                bSetVal = gActiveCAD.NextSelected(lEHandle0)
            Loop
        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Moves every entity on layer lLayerNum to lNewLayer and recolours it lNewColor inside the
    ''' usual filter bracket with error reporting.
    ''' </summary>
    Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As System.Drawing.Color)

        Dim pFlEnt0 As Long

        pFlEnt0 = -1

        Try

            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                ' bReturnVal is reused here as the loop condition, replacing the SelectAll result,
                ' which is no longer needed.
                bReturnVal = gActiveCAD.FirstSelected(pFlEnt0)

                Do While bReturnVal
                    gActiveCAD.SetLayer(pFlEnt0, lNewLayer)
                    gActiveCAD.SetColor(pFlEnt0, lNewColor)
                    bReturnVal = gActiveCAD.NextSelected(pFlEnt0)
                Loop
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
        End Try
    End Sub


    ''' <summary>
    ''' A circle with the second point 0.0625 below the centre, half the CircleMarking offset.
    ''' </summary>
    Friend Sub SmallCircleMarking(ByVal dpP0 As Point2d)

        Dim lEHandle0 As Long
        Dim dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.0625

        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' A circle with the second point 0.03125 below the centre, a quarter of the CircleMarking
    ''' offset.
    ''' </summary>
    Friend Sub TinyCircleMarking(ByVal dpP0 As Point2d)

        Dim lEHandle0 As Long
        Dim dpP1 As Point2d

        lEHandle0 = -1

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.03125

        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the same two diagonals through CenterPt as DrawXMarking, each reaching 0.125 from the
    ''' centre in X and Y.
    ''' </summary>
    Friend Sub XMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the square of RectangleMarking at half size, with side 0.125.
    ''' </summary>
    Friend Sub SmallRectangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' The four notch helpers each draw a single 0.25 line starting at CenterPt: LeftNotch toward
    ''' +X, RightNotch toward -X, TopNotch toward -Y and BottomNotch toward +Y.
    ''' </summary>
    Friend Sub LeftNotch(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0 = CenterPt
        dpP1.X = CenterPt.X + 0.25
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub RightNotch(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0 = CenterPt
        dpP1.X = CenterPt.X - 0.25
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub TopNotch(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0 = CenterPt
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.25
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    Friend Sub BottomNotch(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0 = CenterPt
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 0.25
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws an eight-armed star from four lines through CenterPt: two diagonals built with LinePt
    ''' and Locate, then a horizontal and a vertical line each 0.25 long.
    ''' </summary>
    Friend Sub StarMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d
        Dim dpP2, dpP3 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y

        ' The diagonal starts at the point LinePt returns 0.125 from the centre, measured from the
        ' centre toward dpP0 turned by 45 degrees converted to radians.
        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(45), dpP2)

        ' Locate then takes a point 0.25 from dpP2 toward CenterPt, so the segment runs through
        ' the centre to the opposite side.
        Call Locate(dpP2, CenterPt, 0.25, dpP3)

        Call AddLineBP(dpP2, dpP3)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y

        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(-45), dpP2)

        Call Locate(dpP2, CenterPt, 0.25, dpP3)

        Call AddLineBP(dpP2, dpP3)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        ' dpP0 and dpP1 are reassigned the same left and right points; the earlier values were
        ' only used to aim the diagonals.
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Rotates the entities on layer lLayerNum about dpP0 by dAngle given in degrees and converted
    ''' with DEG2RAD; there is no Try block, so an exception leaves the filter and preview mode as
    ''' set.
    ''' </summary>
    Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As Point2d, ByVal dAngle As Double)

        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.SetLayer(-1, lLayerNum)
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bReturnVal = gActiveCAD.SelectAll()
        If gActiveCAD.IsAnythingSelected = True Then
            Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub

    ''' <summary>
    ''' Same as DrawPleatCenter, except that the line is coloured colDartLeg; the type 41 is set
    ''' only when the handle is found.
    ''' </summary>
    Friend Sub DrawBoningCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long
        Dim lLineType As Integer

        lEHandle0 = -1

        lLineType = 41

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colDartLeg)
            gActiveCAD.SetLineType(lEHandle0, lLineType)
        End If

    End Sub

    ''' <summary>
    ''' Arc version of DrawBoningCenter: the three points go to AddArcBP, then colDartLeg and line
    ''' type 41 are applied.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)

        Dim lEHandle0 As Long
        Dim lLineType As Integer

        lEHandle0 = -1

        lLineType = 41

        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(lEHandle0)

        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colDartLeg)
            gActiveCAD.SetLineType(lEHandle0, lLineType)
        End If

    End Sub

    ''' <summary>
    ''' Draws a colMarking line and writes gsPieceName above it, so the caller must set gsPieceName
    ''' before calling.
    ''' </summary>
    Friend Sub DrawSloperMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dTextPlace As Double)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        ' The text goes at X = dTextPlace and 0.125 above the line's start; dpP0 is ByVal, so this
        ' change stays local to the method.
        dpP0.X = dTextPlace
        dpP0.Y = dpP0.Y + 0.125
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
    End Sub

    ''' <summary>
    ''' Adds a knee line in colMarking, the same as DrawMarkings.
    ''' </summary>
    Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the back knee line and, for a seated figure, adds two arcs bulging 0.5 below and above
    ''' its midpoint. The arcs are skipped entirely for the Side Panel, Panel and Convertible
    ''' styles.
    ''' </summary>
    Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHandle0 As Long
        Dim dpCenter As Point2d
        Dim dpP2 As Point2d
        Dim dpP3 As Point2d

        lEHandle0 = -1

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        ' This exit comes after the line is drawn, so these styles still get the straight knee
        ' line.
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel", "Convertible"
                Exit Sub
        End Select

        If udtMeas.SeatedFigure = True Then

            Call LocateMid(dpP0, dpP1, dpCenter)

            Select Case giGarmentType
                Case 5

                    ' For garment type 5 this branch uses the leg style or back dart numbers 5 to
                    ' 7; for every other garment type the choice rests on LDarts alone.
                    If udtStyleText.LStyle = "Princess" Or udtStyle.BDarts = 5 Or udtStyle.BDarts = 6 Or udtStyle.BDarts = 7 Then
                        '//draw the strawberry dart at the top
                        dpP3.X = dpP1.X
                        ' In this form each arc ends 0.5 off dpP1, below for the first and above
                        ' for the second, so the two ends stay apart. Example: dpP0 (0,0) and dpP1
                        ' (8,0) give arcs ending at (8,-0.5) and (8,0.5).
                        dpP3.Y = dpP1.Y - 0.5
                        dpP2.X = dpCenter.X
                        dpP2.Y = dpCenter.Y - 0.5
                        Call DrawArcMarkings(dpP0, dpP2, dpP3)
                        dpP3.Y = dpP1.Y + 0.5
                        dpP2.X = dpCenter.X
                        dpP2.Y = dpCenter.Y + 0.5
                        Call DrawArcMarkings(dpP0, dpP2, dpP3)
                    Else
                        ' Here both arcs end at dpP1 itself. With dpP0 (0,0) and dpP1 (8,0) they
                        ' pass through (4,-0.5) and (4,0.5) and meet at both ends.
                        dpP2.X = dpCenter.X
                        dpP2.Y = dpCenter.Y - 0.5
                        Call DrawArcMarkings(dpP0, dpP2, dpP1)
                        dpP2.X = dpCenter.X
                        dpP2.Y = dpCenter.Y + 0.5
                        Call DrawArcMarkings(dpP0, dpP2, dpP1)
                    End If

                Case Else
                    Select Case udtStyleText.LDarts
                        Case "Princess"
                            '//draw the strawberry dart at the top
                            dpP3.X = dpP1.X
                            dpP3.Y = dpP1.Y - 0.5
                            dpP2.X = dpCenter.X
                            dpP2.Y = dpCenter.Y - 0.5
                            Call DrawArcMarkings(dpP0, dpP2, dpP3)
                            dpP3.Y = dpP1.Y + 0.5
                            dpP2.X = dpCenter.X
                            dpP2.Y = dpCenter.Y + 0.5
                            Call DrawArcMarkings(dpP0, dpP2, dpP3)
                        Case Else
                            dpP2.X = dpCenter.X
                            dpP2.Y = dpCenter.Y - 0.5
                            Call DrawArcMarkings(dpP0, dpP2, dpP1)
                            dpP2.X = dpCenter.X
                            dpP2.Y = dpCenter.Y + 0.5
                            Call DrawArcMarkings(dpP0, dpP2, dpP1)
                    End Select
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Adds eight test lines: four on layer 8 in colLFront and four on layer 9 in colLBack, all
    ''' measured 10 units from CenterPt. It then moves layer 9 away with SeparatePieces.
    ''' </summary>
    Friend Sub TestRectangle(ByVal CenterPt As Point2d)

        Dim dpP0, dpP1 As Point2d

        gActiveCAD.SetLayer(-1, 8)
        gActiveCAD.SetColor(-1, colLFront)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X + 10.0
        dpP1.Y = CenterPt.Y + 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X - 10.0
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X + 10.0
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X + 10.0
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X - 10.0
        dpP0.Y = CenterPt.Y - 10.0
        dpP1.X = CenterPt.X + 10.0
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        ' The current layer and colour switch here, so the next four lines land on layer 9 without
        ' any per-line colouring.
        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)
        dpP0.X = CenterPt.X + 10.0
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X - 10.0
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X + 10.0
        dpP0.Y = CenterPt.Y + 10.0
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = CenterPt.X - 10.0
        dpP0.Y = CenterPt.Y - 10.0
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 10.0
        Call AddLineBP(dpP0, dpP1)

        ' SeparatePieces moves layer 9 by (-25, 0) and, because the layer is 9, also sets
        ' gdSloperXOffset to -25 and gdSloperYOffset to 0.
        dpP0.X = -25.0
        dpP0.Y = 0

        Call SeparatePieces(9, dpP0)

    End Sub


    ''' <summary>
    ''' Draws the 0.125 square of SmallRectangleMarking and then both of its diagonals, six lines in
    ''' all.
    ''' </summary>
    Friend Sub SmallFilledRectangleMarking(ByVal CenterPt As Point2d)

        Dim lEHandle0 As Long
        Dim dpP0, dpP1 As Point2d

        lEHandle0 = -1

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from top to bottom
        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

        '//draw the line from left to right
        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Moves the entities on layer lLayerNum to lNewLayer and recolours them lNewColor, like
    ''' ChangeLayers, but without setting the current layer first or catching exceptions; it ends
    ''' zoomed to everything.
    ''' </summary>
    Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As System.Drawing.Color)

        Dim lEHandle0 As Long
        Dim bSetVal As Boolean

        lEHandle0 = -1
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()

        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)

        bReturnVal = gActiveCAD.SelectAll()

        If bReturnVal = True Then


            bSetVal = gActiveCAD.FirstSelected(lEHandle0)
            Do While bSetVal = True
                gActiveCAD.SetLayer(lEHandle0, lNewLayer)
                gActiveCAD.SetColor(lEHandle0, lNewColor)
                bSetVal = gActiveCAD.NextSelected(lEHandle0)
            Loop

        End If

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub

    ''' <summary>
    ''' Draws a vertical mark from dpP0 of length dSeamAll * iIncrement, upward when bAdd is True
    ''' and downward otherwise. Example: dSeamAll 0.5 and iIncrement 3 give a 1.5 line.
    ''' </summary>
    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double,
                                        ByVal bAdd As Boolean, ByVal iIncrement As Double)

        Dim lEHandle0 As Long

        Dim dpP1 As Point2d

        lEHandle0 = -1

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
            Case Else
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
        End Select

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Draws a slanted mark from dpP0; the vertical offset point is only the reference direction
    ''' handed to LinePt, which writes its result back into dpP1.
    ''' </summary>
    Friend Sub DrawDiagonalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean,
                                        ByVal dAngle As Double, ByVal iIncrement As Double)

        Dim lEHandle0 As Long

        Dim dpP1 As Point2d

        lEHandle0 = -1

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
                ' The distance passed to LinePt is dSeamAll alone, not dSeamAll * iIncrement, and
                ' the angle is negated on the downward branch.
                Call LinePt(dpP0, dpP1, dSeamAll, DEG2RAD(dAngle), dpP1)
            Case Else
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
                Call LinePt(dpP0, dpP1, dSeamAll, -DEG2RAD(dAngle), dpP1)
        End Select

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Horizontal counterpart of DrawVerticalCenterSeams: bAdd True puts the end dSeamAll *
    ''' iIncrement to the right, otherwise to the left.
    ''' </summary>
    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double,
                                    ByVal bAdd As Boolean, ByVal iIncrement As Double)

        Dim lEHandle0 As Long

        Dim dpP1 As Point2d

        lEHandle0 = -1

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X + (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
            Case Else
                dpP1.X = dpP0.X - (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
        End Select

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHandle0)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetColor(lEHandle0, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' Mirrors layer lLayerNum about a vertical axis through the centre of its zoom window, with
    ''' the same steps and result as FlipSelected.
    ''' </summary>
    Friend Sub FlipSelectedVertical(ByVal lLayerNum As Integer)

        Dim pFdpP0 As Point2d
        Dim pFdpP1 As Point2d
        Dim pFdpP2 As Point2d
        Dim pFdpP3 As Point2d

        Try

            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(pFdpP0, pFdpP1)

                pFdpP2.X = pFdpP0.X + (pFdpP1.X - pFdpP0.X) / 2
                pFdpP2.Y = pFdpP0.Y + (pFdpP1.Y - pFdpP0.Y) / 2
                ' The axis point sits 1 unit above the centre, so the axis is vertical and X
                ' coordinates are reflected.
                pFdpP3.X = pFdpP2.X
                pFdpP3.Y = pFdpP2.Y + 1.0
                Call MirrorSelectedBP(pFdpP2, pFdpP3, False)

            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors layer lLayerNum about a horizontal axis through the centre of its zoom window, then
    ''' restores the previous view and sets glCurrUserTool to 0.
    ''' </summary>
    Friend Sub FlipSelectedHorizontal(ByVal lLayerNum As Integer)

        Dim pFdpP0 As Point2d
        Dim pFdpP1 As Point2d
        Dim pFdpP2 As Point2d
        Dim pFdpP3 As Point2d

        Try


            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()

            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(pFdpP0, pFdpP1)

                pFdpP2.X = pFdpP0.X + (pFdpP1.X - pFdpP0.X) / 2
                pFdpP2.Y = pFdpP0.Y + (pFdpP1.Y - pFdpP0.Y) / 2
                ' The axis point sits 1 unit to the right of the centre, so Y coordinates are
                ' reflected. Example: centre (5,2) sends a point at Y 5 to Y -1.
                pFdpP3.X = pFdpP2.X + 1.0
                pFdpP3.Y = pFdpP2.Y

                Call MirrorSelectedBP(pFdpP2, pFdpP3, False)

            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0
        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
        End Try
    End Sub

End Module
