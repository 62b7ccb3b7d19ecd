' Draws the train pattern pieces through the shared CAD object gActiveCAD: a waist-to-hem train
' panel, triangle, circular and semicircular godets, and train extensions that the skirt routines
' add to their front, back and princess hems. Measurements and style choices come from the shared
' udtMeas, udtSetting, udtStyle and udtStyleText records. Geometry runs with Y negative below the
' waist line, and the centre line sits at X = 0 or at -gdBodyWidth. Scratch points and lengths
' (dpP0, P0 to P8, LegLength) are private module fields, so each routine overwrites what the
' previous one left. The panel and godet routines set layer and colour, then draw outline,
' markings and text, add seams when SeamAll is positive, and end with SeparatePieces. The
' CutOnTrain routines only add lines, some of them switching layers through GetLayer between
' groups.
Option Explicit On

Module modTrainStyles
    ''' <summary>
    ''' Quarter of waist plus ease, after the SSMove shaping in DrawTrain; DrawTrain later doubles
    ''' it for the waist template width.
    ''' </summary>
    Private BWaist As Double
    ''' <summary>
    ''' Throwaway construction points shared by several routines; each routine sets the ones it
    ''' reads before drawing with them.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private TrainFinLength As Double
    ''' <summary>
    ''' DrawTrain panel corners: centre back at X = 0, side at the style-dependent waist X, hem at
    ''' negative Y.
    ''' </summary>
    Private SideHem As Point2d, CbHem As Point2d, CbWaist As Point2d, BSideWaist As Point2d
    Private dAngle As Double, LegLength As Double
    ''' <summary>
    ''' DrawTrain uses P0 to P8 for box-pleat marks; the CutOnTrain routines reuse P0 and P1 for the
    ''' centre back flare direction and the train's centre back end.
    ''' </summary>
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d
    Private P5 As Point2d, P6 As Point2d, P7 As Point2d, P8 As Point2d, lReturnVal As Long
    ''' <summary>
    ''' iLayerNum starts at -1 and is passed with colLayerColor to each GetLayer call; bReturnVal
    ''' receives the result of gActiveCAD.Last.
    ''' </summary>
    Private iLayerNum As Integer = -1, colLayerColor As Color, bReturnVal As Boolean

    ''' <summary>
    ''' Builds a waist-to-hem train panel: quarter waist, style-dependent side waist, flared side
    ''' hem, centre back line with allowance marks, waist arc, optional pleat marks, hem arc, side
    ''' line, label, seams and separation.
    ''' </summary>
    Public Sub DrawTrain()
        '+
        ' *** DrawTrain ***
        '
        ' This subroutine draws a train
        '
        '-

        gActiveCAD.SetLayer(glNullHandle, SEWLAYER)
        gActiveCAD.SetColor(glNullHandle, colBTrain)

        ' ------------ CALCULATE TOTAL WAIST MEASUREMENTS -------------------
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

        ' CALCULATE FOR ANY SHAPING
        If udtSetting.SSMove = 0 Then
            ' DO NOTHING
        ElseIf udtSetting.SSMove > 0 Then
            ' Positive SSMove narrows by half its value and negative widens by half, so both
            ' branches equal BWaist - SSMove / 2; waist 28 and ease 1 give 7.25, then SSMove 1
            ' gives 6.75 and SSMove -1 gives 7.75.
            BWaist = BWaist - udtSetting.SSMove / 2
        ElseIf udtSetting.SSMove < 0 Then
            BWaist = BWaist + Math.Abs(udtSetting.SSMove / 2)
        End If

        ' Negative because the panel hangs below the waist line at Y = 0; TrainLength 20 and
        ' FinLength 40 put the hem at Y = -60.
        TrainFinLength = -(udtSetting.TrainLength + udtSetting.FinLength)

        ' ------------ CALCULATE WAIST POSITION ----------------------------
        Select Case udtStyle.TrainWaist   ' Find the SKIRT WAIST
            ' Every style puts the side waist 1 unit above the centre back waist, so the waist arc
            ' drawn later rises toward the side.
            Case BodyStyle
                BSideWaist.X = BWaist
                BSideWaist.Y = 1

            Case BoxPleatStyle
                ' Three pleat widths are added because three pleats are marked along the waist arc
                ' further down.
                BSideWaist.X = BWaist + (3 * udtSetting.PleatWidth)
                BSideWaist.Y = 1

            Case GatherStyle
                ' SkirtGathers acts as a multiplier: 2 doubles the quarter waist to leave fabric
                ' for gathering. If TrainWaist matches none of these cases, BSideWaist keeps
                ' whatever the module field last held.
                BSideWaist.X = BWaist * udtSetting.SkirtGathers
                BSideWaist.Y = 1

        End Select

        CbWaist.X = ZERO : CbWaist.Y = ZERO  ' CENTER BACK WAIST
        CbHem.X = ZERO
        ' The hem end of the centre back line is raised by the seam allowance, and the allowance
        ' mark drawn below reaches back down to TrainFinLength.
        CbHem.Y = TrainFinLength + udtSetting.SeamAll

        ' SideHem starts directly below the side waist; the flare step then moves it.
        SideHem.X = BSideWaist.X : SideHem.Y = TrainFinLength

        ' ------------ ADD 15 DEGREES OF FLARE TO GIVE A NICE LINE ---------
        dAngle = DEG2RAD(15)

        '------------ LOCATE SKIRT HEMLINE S1 ------------------
        LegLength = LINELENGTH(BSideWaist, SideHem)

        ' LegLength is the straight drop from side waist to hem, for example 1 - (-60) = 61.
        ' LinePt gets that full length and the 15-degree flare angle and writes its result back
        ' into SideHem, which is both input and output.
        LinePt(BSideWaist, SideHem, LegLength, dAngle, SideHem)

        ' ------------ DRAW THE CENTER BACK LINE --------------------
        DrawCB(CbWaist, CbHem)    ' DRAW MARKING LINES

        ' ------------ CUTTING LINES FOR SEAM ALLOWANCES ------------------
        If udtSetting.SeamAll > 0 Then
            ' When an allowance is set, each end of the centre back line is extended by SeamAll as
            ' its own segment: above the waist, and below the raised hem.
            dpP0.X = CbWaist.X
            dpP0.Y = CbWaist.Y + udtSetting.SeamAll
            DrawCB(dpP0, CbWaist)

            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            DrawCB(dpP0, CbHem)

        End If

        ' CLOSE ANY GAP CAUSED BY THE SEAM ALLOWANCE MARK
        ' TO BE EXPLODED CAUSED BY THE DIMENSION OF THE MIRROR LINE
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Tags whichever entity was added last (the hem allowance mark when SeamAll is positive,
        ' otherwise the last entity from DrawCB) as the mirror line.
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        ' CALCULATE POINT ON B.WAIST LINE
        dpP1.X = CbWaist.X + 0.25
        ' A second arc point 0.25 to the right at the same height makes the waist arc leave the
        ' centre back nearly level before it rises to the side waist.
        dpP1.Y = CbWaist.Y

        Call AddArcBP(CbWaist, dpP1, BSideWaist)

        Select Case udtStyle.TrainWaist
            Case BodyStyle
                ' nothing
            Case BoxPleatStyle
                LegLength = LENGTHOFARC(CbWaist, dpP1, BSideWaist)
                ' Pleat points are placed by arc length from the centre back. The first pleat
                ' spans 3 to 3 + PleatWidth, and each later pleat starts 1 unit after the previous
                ' one; with PleatWidth 2 the nine points fall at 3, 4, 5, 6, 7, 8, 9, 10 and 11.
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3, P0)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + udtSetting.PleatWidth / 2, P1)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + udtSetting.PleatWidth, P2)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth, P3)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth + udtSetting.PleatWidth / 2, P4)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth + udtSetting.PleatWidth, P5)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth, P6)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth + udtSetting.PleatWidth / 2, P7)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth + udtSetting.PleatWidth, P8)
                ' Pleat edges get filled circles and pleat centres (P1, P4, P7) get open circles.
                FilledCircleMarking(P0)
                FilledCircleMarking(P2)
                CircleMarking(P1)
                FilledCircleMarking(P3)
                FilledCircleMarking(P5)
                CircleMarking(P4)
                FilledCircleMarking(P6)
                FilledCircleMarking(P8)
                CircleMarking(P7)
            Case GatherStyle
                ' nothing
        End Select

        Select Case udtStyle.TrainHemline        'DRAW THE HEMLINE SHAPE
            Case TShape
                ' T shape: the near point 0.25 right of the centre back hem makes the hem arc
                ' leave the centre back nearly level on its way to the flared side hem.
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                Call AddArcBP(CbHem, dpP1, SideHem)
            Case AShape
                ' With SideHem as both start and output, Locate moves the hem corner toward the
                ' side waist by AshapeDisplacement, shortening the side before the hem arc is
                ' drawn.
                Call Locate(SideHem, BSideWaist, AshapeDisplacement, SideHem)
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                Call AddArcBP(CbHem, dpP1, SideHem)
            Case VShape
                Call Locate(SideHem, BSideWaist, AshapeDisplacement, SideHem)
                ' V shape: the near point sits 0.25 left of the moved side hem instead, so the arc
                ' meets the side nearly level rather than the centre back.
                dpP1.X = SideHem.X - 0.25
                dpP1.Y = SideHem.Y
                Call AddArcBP(CbHem, dpP1, SideHem)
        End Select

        'ADD LINE BETWEEN POINTS
        Call AddLineBP(BSideWaist, SideHem)

        'ADD TEXT TO PIECE
        dpP0.X = CbWaist.X + 2
        ' Label sits 2 right of the centre back and 5 below the waist line.
        dpP0.Y = -5
        gsPieceName = "Train"
        DrawText(dpP0, SEWLAYER)
        ' Seams are generated only when an allowance is set, the same condition as the centre back
        ' allowance marks.
        If udtSetting.SeamAll > 0 Then
            AddSeams(SEWLAYER, colBTrain, True)
        End If

        ' SEPARATE PIECES FOR SYMMETRY
        dpP0.X = 15
        ' The separation point is (15, FinLength); dividing by 1 leaves FinLength as it is.
        dpP0.Y = udtSetting.FinLength / 1
        SeparatePieces(SEWLAYER, dpP0)

        ' Template width is twice the shaped quarter waist, half of waist plus ease: 7.25 gives
        ' 14.5.
        RectangleTemplate(BWaist * 2, 1, "Template", 200, colBlock1)
    End Sub

    ''' <summary>
    ''' Extends the front side hem straight down by half the train length and curves a new hem from
    ''' there to the centre front hem. The arc's middle point is the chord midpoint lifted 2 units,
    ''' so the front train hem bows upward.
    ''' </summary>
    Friend Sub CutOnTrainStraightFront(CfHem As Point2d, FSideHem As Point2d)
        '+
        ' *** CutOnTrainStraightFront ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the fronts side seam
        '
        '-
        Dim ptSideHem As Point2d, ptMH As Point2d    'Temp point variable

        With ptSideHem
            ' Only Y changes: FSideHem (10, -40) with TrainLength 20 gives (10, -50).
            .X = FSideHem.X : .Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        End With

        Call LocateMid(CfHem, ptSideHem, ptMH)
        ptMH.Y = ptMH.Y + 2
        Call AddArcBP(ptSideHem, ptMH, CfHem)
        ' Vertical side line from the original side hem down to the lowered corner.
        Call AddLineBP(FSideHem, ptSideHem)

    End Sub

    ''' <summary>
    ''' Lowers the back side by half the train length and the centre back hem by the full length,
    ''' joins them with a downward-bowing arc, then builds the centre back flare and the train's
    ''' centre back end from a point chosen by garment type and style.
    ''' </summary>
    Friend Sub CutOnTrainStraightBack(CbHem As Point2d, BSideHem As Point2d)
        '+
        ' *** CutOnTrainStraightBack ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the fronts side seam
        '
        '-
        Dim ptSideHem As Point2d, ptMH As Point2d    'Temp point variable
        Dim ptBSidePivot As Point2d, ptCBTemp As Point2d, ptCBFlare As Point2d

        ' Default X; only the gathered branch for types 8 and 18 replaces it. If no branch below
        ' matches, ptCBTemp.Y stays 0, the waist line.
        ptCBTemp.X = -gdBodyWidth
        Select Case giGarmentType
            Case GarmentTypes.LOWERYOKE, FITTEDYOKE
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        Select Case udtStyle.ULength           'DETERMINE THE CB LOCATION
                            ' ULength 1 and 2 start from FinLength less the yoke depth;
                            ' BWaistStyle 2 or 4 subtracts CbWaistDepth and 3 or 5 adds it.
                            ' ULength 3 uses the yoke depth below the waist.
                            Case 1, 2
                                ' SKIRT - Locate the front 1/4 yoke extension point
                                Select Case udtStyle.BWaistStyle
                                    Case 1
                                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth

                                    Case 2, 4
                                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth

                                    Case 3, 5
                                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                                End Select

                            Case 3
                                ptCBTemp.Y = -udtSetting.FYokeDepth

                        End Select
                    Case Else
                        Select Case udtStyle.ULength           'DETERMINE THE CB LOCATION
                            Case 3
                                ' Reached only from the Case Else of the LStyle select, so LStyle
                                ' is anything but "Yoked" here.
                                If udtStyleText.LStyle = "Gathered" Then
                                    ptCBTemp.X = -gdBodyWidth
                                    ptCBTemp.Y = udtSetting.RaiseWaist
                                Else
                                    ptCBTemp.X = -gdBodyWidth
                                    ' 0.75 below the Y of gdpMidFSideWaist.
                                    ptCBTemp.Y = gdpMidFSideWaist.Y - 0.75
                                End If

                            Case 4
                                ptCBTemp.X = -gdBodyWidth
                                Select Case udtStyle.BWaistStyle
                                    Case 1              'FIND REAR LOWER WAIST POSITION
                                        ' Hip depth less the raised waist, measured downward;
                                        ' BWaistStyle 3 subtracts CbWaistDepth and 2 adds it.
                                        ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 3
                                        ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth

                                    Case 2
                                        ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth

                                End Select

                            Case 1, 2
                                ptCBTemp.X = -gdBodyWidth
                                ptCBTemp.Y = udtSetting.FinLength
                        End Select
                End Select
            Case FULLTIGHT
                ptCBTemp.X = -gdBodyWidth
                ' With an invisible closure the flare starts from hip depth, and a later step adds
                ' the line back up to the waist.
                If udtStyle.BClosure = INVISIBLE Then
                    ptCBTemp.Y = -udtSetting.HipDepth
                Else
                    ptCBTemp.Y = 0
                End If

            Case 8, 18
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        ' CREATE CB POINT NEED FOR GATHERS FOR THE TRAIN

                        Dim dRearCircum As Double
                        ' Gather multiplier times the quarter waist: waist 28, ease 1 and
                        ' SkirtGathers 2 give 14.5, so the point moves to X = -14.5 while the
                        ' flare point below stays at -gdBodyWidth.
                        dRearCircum = (udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4)
                        ptCBTemp.X = -dRearCircum
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.CbDrop
                    Case "Yoked"
                        ptCBTemp.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth

                            Case 3
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth

                            Case 2
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth

                        End Select
                    Case Else
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select

        End Select

        ' ADD THE CENTER BACK LINE
        With ptBSidePivot
            ' Back side is lowered by half the train length, the same drop as the front side
            ' extension.
            .X = BSideHem.X : .Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        End With

        Call AddLineBP(BSideHem, ptBSidePivot)

        With ptSideHem
            ' Despite its name, this point is on the centre back hem, lowered by the full train
            ' length, so the back train is twice as long at the centre back as at the side.
            .X = CbHem.X : .Y = CbHem.Y - (udtSetting.TrainLength)
        End With

        Call LocateMid(ptBSidePivot, ptSideHem, ptMH)
        ' Midpoint lowered 2, so the back hem arc bows downward, the opposite of the front.
        ptMH.Y = ptMH.Y - 2
        Call AddArcBP(ptBSidePivot, ptMH, ptSideHem)

        ' ------ Calculate the train at the Centre Back ------
        ptCBFlare.X = -gdBodyWidth
        ' The flare starts FlareDepth below the chosen centre back point, always at X =
        ' -gdBodyWidth.
        ptCBFlare.Y = ptCBTemp.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(ptCBFlare, CbHem)
        ' LinePt gets the flare-to-hem distance and -45 degrees to give a direction point P0.
        ' Locate then runs from ptCBFlare toward P0 for that distance plus TrainLength, giving P1,
        ' the train's centre back end.
        LinePt(ptCBFlare, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(ptCBFlare, P0, LegLength + udtSetting.TrainLength, P1)

        Call AddLineBP(ptCBTemp, ptCBFlare)
        Call AddLineBP(ptCBFlare, P1)

        ' Only an invisible closure on a full tight garment puts ptCBTemp at -HipDepth; this line
        ' covers the centre back from Y = 0 down to it.
        If udtStyle.BClosure = INVISIBLE And giGarmentType = FULLTIGHT Then
            dpP0.X = ptCBTemp.X
            dpP0.Y = ZERO
            Call AddLineBP(dpP0, ptCBTemp)
        End If

        '-----------CUTTING LINE--------------
        '------------CALCULATE POINT ON WAIST LINE S2----------------
        Locate(P1, ptCBFlare, 4, P0)
        ' P0 is first placed 4 units from P1 back toward the flare point, then replaced by LinePt
        ' using -gdRAngle. That final P0 is the middle point of the arc from the lowered centre
        ' back hem to P1, which closes the train hem.
        LinePt(P1, P0, 4, -gdRAngle, P0)

        Call AddArcBP(ptSideHem, P0, P1)

    End Sub

    ''' <summary>
    ''' Extends the front side hem down by half the train length, bows the front hem up through a
    ''' lifted midpoint, and cuts that hem at the princess line. The side panel gets straight train
    ''' edges; the centre panel gets an arc to the cut point.
    ''' </summary>
    Friend Sub CutOnTrainPrincessFront(CfHem As Point2d, FCenterHem As Point2d, FSideHem As Point2d)
        '+
        ' *** CutOnTrainPrincessFront ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the fronts Princess seam
        '
        '-
        GetLayer(iLayerNum, colLayerColor, SHADINGLINE)

        Dim ptSideHem As Point2d, ptMH As Point2d, ptFTemp1 As Point2d, ptFTrain As Point2d   'Temp point variable

        ' ***************************** FRONT SIDE  ******************
        With ptSideHem
            .X = FSideHem.X
            ' Same half-length drop as CutOnTrainStraightFront.
            .Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        End With

        Call LocateMid(CfHem, ptSideHem, ptMH)
        ptMH.Y = ptMH.Y + 2

        ' A vertical 50 units above and below the centre front princess hem, long enough to cross
        ' the front train arc.
        dpP0.X = FCenterHem.X : dpP0.Y = FCenterHem.Y + 50
        dpP1.X = FCenterHem.X : dpP1.Y = FCenterHem.Y - 50

        ' FindArcInt crosses that vertical with the arc from ptSideHem through ptMH to CfHem; the
        ' first result, ptFTrain, is where the princess seam meets the train hem.
        Call FindArcInt(dpP0, dpP1, ptSideHem, ptMH, CfHem, ptFTrain, ptFTemp1, lReturnVal)
        Call AddLineBP(FSideHem, ptSideHem) '' VERTICAL LINE
        ' The side panel's train hem is drawn as a straight chord to the intersection, not along
        ' the arc.
        Call AddLineBP(ptFTrain, ptSideHem)
        ' SIDE TRAIN LINE
        Call AddLineBP(FCenterHem, ptFTrain)     ' BOTTOM TRAIN LINE

        ' *************************** FRONT CENTER ******************
        GetLayer(iLayerNum, colLayerColor, SHADINGLINE)
        Call AddLineBP(FCenterHem, ptFTrain)

        dpP0.X = CfHem.X - 0.25 : dpP0.Y = CfHem.Y
        ' Centre panel hem: an arc from the centre front hem, leaving nearly level through a point
        ' 0.25 to its left, to the princess intersection.
        Call AddArcBP(CfHem, dpP0, ptFTrain)


    End Sub

    ''' <summary>
    ''' Uses the same back train arc and centre back flare as CutOnTrainStraightBack, but cuts the
    ''' arc at the back princess line. The side panel gets straight edges to that cut, and the arc
    ''' is redrawn only from the centre back hem to the cut.
    ''' </summary>
    Friend Sub CutOnTrainPrincessBack(CbHem As Point2d, BCenterHem As Point2d, BSideHem As Point2d)
        '+
        ' *** CutOnTrainPrincessBack ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the Backs Princess seam
        '
        '-
        Dim ptSideHem As Point2d, ptMH As Point2d        'Temp point variable
        Dim ptTempB As Point2d, ptBTrain2 As Point2d
        Dim ptBSidePivot As Point2d, ptCBTemp As Point2d, ptCBFlare As Point2d

        ' Same centre back rules as the straight back, with fewer branches and no default X, so an
        ' unmatched setting leaves ptCBTemp at (0, 0).
        Select Case giGarmentType
            Case GarmentTypes.LOWERYOKE, FITTEDYOKE        ' get the position for the back waist CB
                Select Case udtStyle.ULength           'DETERMINE THE CB LOCATION
                    Case 3
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = gdpMidFSideWaist.Y - 0.75

                    Case 4
                        ptCBTemp.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1              'FIND REAR LOWER WAIST POSITION
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 3
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth

                            Case 2
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth

                        End Select

                    Case 1, 2
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength
                End Select
            Case FULLTIGHT
                ptCBTemp.X = -gdBodyWidth
                If udtStyle.BClosure = INVISIBLE Then
                    ptCBTemp.Y = -udtSetting.HipDepth
                Else
                    ptCBTemp.Y = 0
                End If
            Case 8, 18
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        ptCBTemp.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth

                            Case 3
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth

                            Case 2
                                ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth

                        End Select
                    Case Else
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        ' ****************************** BACK SIDE **************
        GetLayer(iLayerNum, colLayerColor, RULERLINE)

        With ptBSidePivot
            .X = BSideHem.X : .Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        End With

        Call AddLineBP(BSideHem, ptBSidePivot)

        With ptSideHem
            .X = CbHem.X : .Y = CbHem.Y - (udtSetting.TrainLength)
        End With

        Call LocateMid(ptBSidePivot, ptSideHem, ptMH)
        ptMH.Y = ptMH.Y - 2

        dpP1.X = BCenterHem.X : dpP1.Y = BCenterHem.Y - 50
        ' A vertical from the back princess hem down 50 units is crossed with the back train arc;
        ' the first result, ptTempB, is the princess cut point.
        Call FindArcInt(BCenterHem, dpP1, ptBSidePivot, ptMH, ptSideHem, ptTempB, ptBTrain2, lReturnVal)
        Call LocatePtArc(ptBSidePivot, ptMH, ptSideHem, 0.25, P2)
        ' P3 lies 0.25 along the same arc from its centre back end. The arc drawn below through
        ' ptSideHem, P3 and ptTempB therefore follows the original curve but stops at the princess
        ' seam.
        Call LocatePtArc(ptSideHem, ptMH, ptBSidePivot, 0.25, P3)

        ' Side panel: straight line from the lowered side to the cut point, then up to the
        ' princess hem.
        Call AddLineBP(ptBSidePivot, ptTempB)
        Call AddLineBP(ptTempB, BCenterHem) 'THE SIDE RUL

        ' ------ Calculate the train at the Centre Back ------
        ptCBFlare.X = -gdBodyWidth
        ptCBFlare.Y = ptCBTemp.Y - udtSetting.FlareDepth

        LegLength = LINELENGTH(ptCBFlare, CbHem)
        LinePt(ptCBFlare, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(ptCBFlare, P0, LegLength + udtSetting.TrainLength, P1)

        GetLayer(iLayerNum, colLayerColor, CUTTINGLINE)
        ' Drawn again on the layer that GetLayer chooses for CUTTINGLINE.
        Call AddLineBP(ptTempB, BCenterHem) 'THE SIDE RUL
        Call AddArcBP(ptSideHem, P3, ptTempB)
        Call AddLineBP(ptCBTemp, ptCBFlare)

        If udtStyle.BClosure = INVISIBLE And giGarmentType = FULLTIGHT Then
            dpP0.X = ptCBTemp.X
            dpP0.Y = ZERO
            Call AddLineBP(dpP0, ptCBTemp)
        End If

        ' The flare-to-train line is added after the invisible-closure check, the reverse of the
        ' straight back order.
        Call AddLineBP(ptCBFlare, P1)

        '-----------CUTTING LINE--------------
        '------------CALCULATE POINT ON WAIST LINE S2----------------
        Call Locate(P1, ptCBFlare, 4, P0)
        ' Same 4-unit step and -gdRAngle turn as the straight back, giving the middle point of the
        ' closing hem arc.
        Call LinePt(P1, P0, 4, -gdRAngle, P0)
        Call AddArcBP(ptSideHem, P0, P1)

    End Sub


    ''' <summary>
    ''' Flared variant of CutOnTrainStraightFront: the side is extended along its own slope instead
    ''' of straight down.
    ''' </summary>
    Friend Sub CutOnTrainFlaredFront(CfHem As Point2d, FSideHip As Point2d, FSideHem As Point2d)
        '+
        ' *** CutOnTrainFlaredFront ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the front side seam
        '
        '-
        Dim ptSideHem As Point2d, ptMH As Point2d   'Temp point variable

        ' A negative distance extends beyond FSideHem away from FSideHip, so the extension
        ' continues the flared side seam's direction for half the train length.
        Locate(FSideHem, FSideHip, -(udtSetting.TrainLength / 2), ptSideHem)
        Call LocateMid(CfHem, ptSideHem, ptMH)
        ptMH.Y = ptMH.Y + 2
        Call AddArcBP(ptSideHem, ptMH, CfHem)
        Call AddLineBP(FSideHem, ptSideHem)
    End Sub

    ''' <summary>
    ''' Flared variant of the straight back: the back side extends along the hip-to-hem slope, while
    ''' the centre back hem still drops the full train length, and the flare is built the same way.
    ''' </summary>
    Friend Sub CutOnTrainFlaredBack(CbHem As Point2d, BSideHip As Point2d, BSideHem As Point2d)
        '+
        ' *** CutOnTrainFlaredBack ***
        '
        ' This subroutine suppliments the CutOnSkirt  &  CutOnSkirtBack
        ' routines, it draws the fronts side seam
        '
        '-
        Dim ptSideHem As Point2d, ptMH As Point2d    'Temp point variable
        Dim ptBSidePivot As Point2d, ptCBTemp As Point2d, ptCBFlare As Point2d

        ptCBTemp.X = -gdBodyWidth

        Select Case giGarmentType
            Case GarmentTypes.LOWERYOKE, FITTEDYOKE
                Select Case udtStyle.ULength           'DETERMINE THE CB LOCATION
                    Case 4
                        ptCBTemp.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1              'FIND REAR LOWER WAIST POSITION
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                            Case 2
                                ' Here BWaistStyle 2 subtracts CbWaistDepth and 3 adds it.
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth

                            Case 3
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth

                        End Select

                    Case 3
                        ' This branch compares the numeric udtStyle.LStyle with YOKE rather than a
                        ' style text.
                        Select Case udtStyle.LStyle
                            Case YOKE
                                ptCBTemp.Y = -udtSetting.FYokeDepth
                            Case Else
                                ptCBTemp.X = -gdBodyWidth
                                ptCBTemp.Y = gdpMidFSideWaist.Y - 0.75
                        End Select

                    Case 1, 2
                        ptCBTemp.X = -gdBodyWidth
                        ' FinLength less 0.25 for ULength 1 and 2.
                        ptCBTemp.Y = udtSetting.FinLength - 0.25
                End Select
            Case FULLTIGHT
                ptCBTemp.X = -gdBodyWidth
                ptCBTemp.Y = 0
            Case 8, 18

                Select Case udtStyle.LStyle
                    Case YOKE
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        ' Back side pivot is half the train length beyond BSideHem, away from BSideHip.
        Locate(BSideHem, BSideHip, -(udtSetting.TrainLength / 2), ptBSidePivot)
        Call AddLineBP(BSideHem, ptBSidePivot)
        With ptSideHem
            .X = CbHem.X : .Y = CbHem.Y - (udtSetting.TrainLength)
        End With

        Call LocateMid(ptBSidePivot, ptSideHem, ptMH)
        ptMH.Y = ptMH.Y - 2
        Call AddArcBP(ptBSidePivot, ptMH, ptSideHem)

        ' ------ Calculate the train at the Centre Back ------
        ptCBFlare.X = -gdBodyWidth
        ptCBFlare.Y = ptCBTemp.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(ptCBFlare, CbHem)
        LinePt(ptCBFlare, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(ptCBFlare, P0, LegLength + udtSetting.TrainLength, P1)

        Call AddLineBP(ptCBTemp, ptCBFlare)
        Call AddLineBP(ptCBFlare, P1)

        '-----------CUTTING LINE--------------
        '------------CALCULATE POINT ON WAIST LINE S2----------------
        Call Locate(P1, ptCBFlare, 4, P0)
        Call LinePt(P1, P0, 4, -gdRAngle, P0)
        Call AddArcBP(ptSideHem, P0, P1)
    End Sub

    ''' <summary>
    ''' Extends the side front panel's princess edge by a quarter train length and its side seam by
    ''' half, joined by an arc. The centre front panel's princess edge is also extended by a quarter
    ''' and curved back to the centre front hem.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessFront(CfHem As Point2d, _
                            FCenterHem As Point2d, _
                            SideFrontHem As Point2d, _
                            CenterPivot As Point2d, _
                            FSidePivot As Point2d, _
                            FSideHem As Point2d)
        '+
        ' *** CutOnTrainFlaredPrincessFront ***
        '
        ' This subroutine suppliments the CutOnSkirtFSA
        ' routines, it draws the fronts princess Side line with Seams
        '
        '-
        Dim ptSideHem As Point2d, ptFSidePivot As Point2d    'Temp point variable
        Dim ptFTrain As Point2d

        GetLayer(iLayerNum, colLayerColor, AACUTTINGLINE)
        ' Princess edge of the side front panel extended a quarter train length beyond
        ' SideFrontHem, away from CenterPivot.
        Locate(SideFrontHem, CenterPivot, -(udtSetting.TrainLength / 4), ptFSidePivot)
        Call AddLineBP(SideFrontHem, ptFSidePivot)
        ' Side seam extended half the train length beyond FSideHem, away from FSidePivot.
        Locate(FSideHem, FSidePivot, -(udtSetting.TrainLength / 2), ptSideHem)

        Call AddLineBP(FSideHem, ptSideHem) '' VERTICAL LINE

        ' A second arc point 0.25 left and 0.01 below ptFSidePivot starts the arc almost level.
        dpP0.X = ptFSidePivot.X - 0.25
        dpP0.Y = ptFSidePivot.Y - 0.01
        Call AddArcBP(ptFSidePivot, dpP0, ptSideHem)

        ' *************************** FRONT CENTER ******************
        GetLayer(iLayerNum, colLayerColor, SHADINGLINE)
        ' Centre panel's princess edge uses the same quarter-length extension from CenterPivot.
        Locate(FCenterHem, CenterPivot, -(udtSetting.TrainLength / 4), ptFTrain)
        Call AddLineBP(FCenterHem, ptFTrain)     ' BOTTOM TRAIN LINE

        dpP0.X = CfHem.X - 0.25 : dpP0.Y = CfHem.Y
        ' Arc from the centre front hem, starting nearly level, to the extended centre panel edge.
        Call AddArcBP(CfHem, dpP0, ptFTrain)

    End Sub

    ''' <summary>
    ''' Extends the side back panel's princess edge by the full train length and its side seam by
    ''' half, joined by an arc. It then extends the centre back panel's princess edge by the full
    ''' length and closes it to the centre back flare end with an arc.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessBack(CbHem As Point2d, _
                            BCenterHem As Point2d, _
                            SideBackHem As Point2d, _
                            CenterPivot As Point2d, _
                            BSidePivot As Point2d, _
                            BSideHem As Point2d)
        '+
        ' *** CutOnTrainFlaredPrincessBack ***
        '
        ' This subroutine suppliments the CutOnSkirtBSA  &
        ' routines, it draws the backs Princess seam
        '
        '-
        Dim ptTempB As Point2d, ptCBTemp As Point2d, ptCBFlare As Point2d
        ' ptBSidePivot is separate from the BSidePivot parameter; it receives the extended
        ' princess edge of the side back panel.
        Dim ptBSidePivot As Point2d, ptBCenterPivot As Point2d

        Select Case giGarmentType
            Case GarmentTypes.LOWERYOKE, FITTEDYOKE
                Select Case udtStyle.ULength           'DETERMINE THE CB LOCATION
                    Case 4
                        ptCBTemp.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case 1              'FIND REAR LOWER WAIST POSITION
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                            Case 2
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth

                            Case 3
                                ptCBTemp.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth

                        End Select

                    Case 3
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = gdpMidFSideWaist.Y - 0.75

                    Case 1, 2
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - 0.25
                End Select

            Case FULLTIGHT
                ptCBTemp.X = -gdBodyWidth
                ptCBTemp.Y = 0
            Case 8, 18
                Select Case udtStyle.LStyle
                    Case YOKE
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        ptCBTemp.X = -gdBodyWidth
                        ptCBTemp.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        GetLayer(iLayerNum, colLayerColor, RULERLINE)
        ' Back princess edges extend by the full train length, four times the front's quarter.
        Locate(SideBackHem, CenterPivot, -udtSetting.TrainLength, ptBSidePivot)
        Call AddLineBP(SideBackHem, ptBSidePivot)
        ' Side seam extended half the train length beyond BSideHem, away from the BSidePivot
        ' parameter.
        Locate(BSideHem, BSidePivot, -(udtSetting.TrainLength / 2), ptTempB)
        Call AddLineBP(BSideHem, ptTempB)
        '+++++++++++++++++++++++++  SIDESEAM  ++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '-
        P0.X = ptBSidePivot.X + 0.25 : P0.Y = ptBSidePivot.Y + 0.05
        ' P0 sits 0.25 right and 0.05 above the extended princess edge, so the side arc starts
        ' almost level; P0 is then reused for the flare.
        Call AddArcBP(ptBSidePivot, P0, ptTempB)

        ' ------ Calculate the train at the Centre Back ------
        ptCBFlare.X = -gdBodyWidth : ptCBFlare.Y = ptCBTemp.Y - udtSetting.FlareDepth
        ' Centre back flare and end point P1 follow the same -45 degree construction as the other
        ' back routines.
        LegLength = LINELENGTH(ptCBFlare, CbHem)
        LinePt(ptCBFlare, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(ptCBFlare, P0, LegLength + udtSetting.TrainLength, P1)

        GetLayer(iLayerNum, colLayerColor, CUTTINGLINE)
        ' The centre back panel's princess edge is extended by the full train length;
        ' ptBCenterPivot starts the closing hem arc to P1.
        Locate(BCenterHem, CenterPivot, -udtSetting.TrainLength, ptBCenterPivot)
        Call AddLineBP(BCenterHem, ptBCenterPivot)
        Call AddLineBP(ptCBTemp, ptCBFlare)
        Call AddLineBP(ptCBFlare, P1)

        '-----------CUTTING LINE--------------
        '------------CALCULATE POINT ON WAIST LINE S2----------------
        Call Locate(P1, ptCBFlare, 4, P0)
        Call LinePt(P1, P0, 4, -gdRAngle, P0)
        Call AddArcBP(ptBCenterPivot, P0, P1)

    End Sub


    ''' <summary>
    ''' Draws a wedge-shaped godet with its apex above the origin, two straight sides and a curved
    ''' hem through the origin, then labels, seams and separates it.
    ''' </summary>
    Friend Sub DrawTrainTriangleGodet()
        '+
        ' *** DrawTrainTriangleGodet ***
        '
        ' This subroutine draws a triangle godet
        '
        '-

        ' ----------------- SET LAYER -----------------------
        gActiveCAD.SetLayer(glNullHandle, SEWLAYER)
        gActiveCAD.SetColor(glNullHandle, colBTrain)

        ' DRAW CENTER
        dpP0.X = ZERO
        ' Apex at GodetHeight plus TrainLength above the origin; the origin is the lowest point of
        ' the hem.
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.X = ZERO
        dpP1.Y = ZERO

        ' The local P1 and P2 hide the module fields of the same names, so those fields keep their
        ' previous values.
        Dim P1 As Point2d, P2 As Point2d
        ' Side ends come from the apex-to-origin line with length GodetHeight at +20 and -20
        ' degrees.
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(20), P1)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(-20), P2)

        Call AddLineBP(dpP0, P1)
        Call AddLineBP(dpP0, P2)
        ' The hem arc runs from one side end through the origin to the other, so the hem reaches
        ' down to the origin.
        Call AddArcBP(P1, dpP1, P2)

        'CREATE TEXT NOTATION FOR THE FRONT AND BACK
        dpP0.X = 0
        dpP0.Y = 2
        gsPieceName = "Train"
        DrawText(dpP0, SEWLAYER)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SEWLAYER, colBTrain, True)
        End If

        ' SEPARATE PIECES FOR SYMMETRY

        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(SEWLAYER, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a full-circle godet from a centre point and the origin, excludes it from copying, adds
    ''' markings and a filled mark at the centre point, then labels, seams and separates it.
    ''' </summary>
    Friend Sub DrawTrainCircularGodet()
        '+
        ' *** DrawTrainCircularGodet ***
        '
        ' This subroutine draws a circular godet
        '
        '-

        ' ----------------- SET LAYER -----------------------
        gActiveCAD.SetLayer(glNullHandle, SEWLAYER)
        gActiveCAD.SetColor(glNullHandle, colBTrain)

        ' DRAW CENTER
        dpP0.X = ZERO
        ' This point is GodetHeight plus TrainLength above the origin, which is the distance the
        ' circle spans to the origin.
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength

        dpP1.X = ZERO
        dpP1.Y = ZERO
        ' Circle built from that upper point and the origin.
        Call AddCircleBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The circle is the most recent entity, so it is the one tagged with SetDoNotCopyXData.
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        Call DrawMarkings(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)

        'CREATE TEXT NOTATION FOR THE FRONT AND BACK
        dpP0.X = 0
        dpP0.Y = 1
        gsPieceName = "Train"
        DrawText(dpP0, SEWLAYER)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SEWLAYER, colBTrain, True)
        End If

        ' SEPARATE PIECES FOR SYMMETRY

        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 1.5
        dpP0.Y = 0
        SeparatePieces(SEWLAYER, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a half-circle godet sitting on the X axis from the origin to twice GodetHeight plus
    ''' TrainLength, marks a point on the base, then labels, seams and separates it.
    ''' </summary>
    Friend Sub DrawTrainSemiCircleGodet()
        '+
        ' *** DrawTrainSemiCircleGodet ***
        '
        ' This subroutine draws a semicircle godet
        '
        '-

        ' ----------------- SET LAYER -----------------------
        gActiveCAD.SetLayer(glNullHandle, SEWLAYER)
        gActiveCAD.SetColor(glNullHandle, colBTrain)

        ' DRAW CENTER
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = ZERO
        dpP1.X = ZERO
        dpP1.Y = ZERO

        Call AddLineBP(dpP0, dpP1)

        ' DRAW CENTER
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = ZERO
        ' (R, R) and the ends (2R, 0) and (0, 0) lie on the circle of radius R centred at (R, 0),
        ' so the arc is its upper half: GodetHeight 10 and TrainLength 20 give a 60-long base
        ' peaking at (30, 30).
        dpP1.X = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP2.X = ZERO
        dpP2.Y = ZERO

        Call AddArcBP(dpP0, dpP1, dpP2)

        ' The filled marking sits on the base GodetHeight from the origin.
        dpP0.X = udtSetting.GodetHeight : dpP0.Y = ZERO
        Call FilledCircleMarking(dpP0)

        dpP0.X = udtSetting.GodetHeight
        ' Label goes above the base marking, half GodetHeight up.
        dpP0.Y = udtSetting.GodetHeight / 2

        'CREATE TEXT NOTATION FOR THE FRONT AND BACK
        gsPieceName = "Train"
        DrawText(dpP0, SEWLAYER)
        If udtSetting.SeamAll > 0 Then
            AddSeams(SEWLAYER, colBTrain, True)
        End If

        ' SEPARATE PIECES FOR SYMMETRY

        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(SEWLAYER, dpP0)

    End Sub

End Module
