Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraEditors
Imports CADEngineCameo.NET
Imports GarviNia.modCalcPantDarts
Imports GarviNia.modCalcSkirtPieces
Imports GarviNia.modMarkings
Imports GarviNia.modPantLengths
Imports GarviNia.modStructures
Imports GarviNia.modLIBGlobals
Imports GarviNia.modAddLine
Imports GarviNia.modFunctionCalls

Partial Module modSlackStyles





    ''' <summary>
    ''' Draws four pieces from one front block, each on its own layer: Front (108) and Side Front
    ''' (109) are split at a vertical style line through the dart position, then Side Front Facing
    ''' (131) and Facing Front (129) reuse that line. The later pieces rely on points changed while
    ''' earlier pieces were drawn, so the blocks must stay in this order.
    ''' </summary>
    Friend Sub SailorPantFront()
        Dim SeamLineLength As Double
        Dim a As Double
        Dim b As Double
        Try

            ' Every point read below comes from this call, so it must run before anything else.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' The length call comes before the knee call because GetFrontKneeLine is given the Ss
            ' and Inseam this call produces.
            Call SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Example: FDartPosition 4, HipDepth 8, CfWaistPt (0,0) gives RDart1 = LDart1 = (-4,0)
            ' and DartPt1 = (-4,-8), so Y runs negative downward. Both dart legs start equal;
            ' LDart1 is moved later.
            RDart1.X = -udtSetting.FDartPosition
            RDart1.Y = CfWaistPt.Y
            LDart1.X = -udtSetting.FDartPosition
            LDart1.Y = CfWaistPt.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth

            ' The waist length is measured here, before LDart1 is shifted 0.5 for the Side Front.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

            ' a pulls the Front piece's waist end 2 left of the dart, to X = -6 in the example
            ' above.
            a = 2
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            FilledCircleMarking(DartPt1)
            dpP0.X = RDart1.X - a
            dpP0.Y = RDart1.Y
            Call AddLineBP(dpP0, CfWaistPt)
            ' b, the waist run from centre front to that offset point, is kept for SailorWaistband
            ' at the end.
            b = LINELENGTH(CfWaistPt, dpP0)
            dpP1.X = RDart1.X - a
            ' The inner edge drops straight down to 1 above the dart point, then angles in to
            ' DartPt1 (-6,0 to -6,-7 to -4,-8 in the example).
            dpP1.Y = DartPt1.Y + 1
            Call AddLineBP(dpP0, dpP1)
            Call AddLineBP(dpP1, DartPt1)
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The crotch curve's arc length is stored so the straight centre front run can be
            ' added to it for gdFCrotchLength.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case 9 'Fly Zipper
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' The style line continues from the dart point straight down to the hem level Ss.Y.
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            Call AddLineBP(DartPt1, dpP1)

            ' The knee line is drawn only when the finished length passes the knee: KneeDepth 22
            ' and gdCrotchDepth 10 give a threshold of 12, so a finished length of 30 draws it.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X
                ' Knee height is measured from the side waist: side waist Y 0, KneeDepth 22 and
                ' SsDrop 0.5 give Y = -21.5.
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                Call DrawKneeline(dpP0, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If
            ' The Front grainline sits 2 right of the FGrain offset, and the Side Front grainline
            ' 2 left of it, so each lands on its own piece.
            dpP0.X = FSideHip.X + (FGrain + 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain + 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108) 'Draw Style Name 
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            'LeftDart - Side Front Piece
            'DIRECTION TO MANIPULATE PIECE
            LDart1.X = LDart1.X + 0.5
            ' LDart1 was moved 0.5 right just above and keeps that value, so the Side Front and
            ' the Side Front Facing both start from the shifted point.
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = DartPt1.Y
            Call AddLineBP(LDart1, dpP0)
            Call AddLineBP(dpP0, DartPt1)
            FilledCircleMarking(DartPt1)

            'FRONT WAIST - SIDE FRONT PIECE
            Call AddLineBP(LDart1, FSideWaist)
            ' The Side Front waist seam length is passed to SailorWaistband.
            SeamLineLength = LINELENGTH(LDart1, FSideWaist)
            dpP1.X = FSideHip.X
            ' A control point 0.25 above the hip point bends the waist-to-hip side seam into a
            ' slight curve.
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            ' The side seam continues 1 + HipShape below the hip mark before the princess seam
            ' routine takes over.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            Call AddLineBP(DartPt1, dpP1)
            ' The test matches the Front's, so gdFKneeWidth ends up as the sum of both pieces'
            ' knee widths.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                Call DrawKneeline(SsAtKnee, dpP1)
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If
            'Draw Grainline
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The shared side seam and inseam are drawn from the dart point, using SsAtKnee.Y as
            ' the knee level.
            Call DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)
            ' Only leg styles 1, 2 and 5 get a hemline from this routine.
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5 'Princess Front, Flare, Low Drop Flare
                    Call DrawPrincessPantsFrontHemline(DartPt1, Ss, Inseam)
            End Select

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 109) 'Draw Style Name 
            ' The Side Front is moved 6 left before the facings are drawn, so the facing layers
            ' stay on the unmoved block.
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)
            'SHIFT LEFT HALF OF PIECE
            'Draw YFRONT
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            ' The facing's inner edge repeats the Side Front dart leg (shifted LDart1 to DartPt1 +
            ' 0.5), then drops 1 below the dart point.
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = DartPt1.Y
            Call AddLineBP(LDart1, dpP0)
            Call AddLineBP(dpP0, DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y - 1
            Call AddLineBP(DartPt1, dpP0)
            FilledCircleMarking(DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y - 1
            ' The facing's lower edge runs FacingWidth left from the dart line, 1 below the dart
            ' point.
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1
            Call AddLineBP(dpP0, dpP1)
            ' For LWaist 2 the facing follows the waist and the curved side seam down to hip
            ' level; otherwise it is a strip bounded by the waist.
            If udtStyle.LWaist = 2 Then
                Call AddLineBP(LDart1, FSideWaist)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' FSideHip is given both as the arc end and as the last argument, and dpP1 is
                ' rebuilt from it afterwards, so the arc and the lines below use the value the
                ' call leaves in FSideHip.
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FSideHip)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X - udtSetting.FacingWidth
                dpP1.Y = DartPt1.Y - 1
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = FSideHip.Y
                Call AddLineBP(dpP0, FSideHip)
            Else
                ' Without LWaist 2 the top edge runs along the waist from the facing's left edge
                ' to LDart1, and the left edge drops to the lower edge.
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = LDart1.Y
                Call AddLineBP(dpP0, LDart1)
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = LDart1.Y
                dpP1.X = DartPt1.X - udtSetting.FacingWidth
                dpP1.Y = DartPt1.Y - 1
                Call AddLineBP(dpP0, dpP1)
            End If

            ' The label sits 0.5 inside the facing's left edge and 1 below the waist.
            dpP0.X = DartPt1.X - udtSetting.FacingWidth + 0.5
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Side Front Facing"
            Call DrawText(dpP0, 131) 'Draw Style Name 

            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            FilledCircleMarking(DartPt1)
            'RightDart - Front facing piece
            dpP0.X = RDart1.X - a
            dpP0.Y = RDart1.Y
            dpP1.X = RDart1.X - a
            dpP1.Y = DartPt1.Y + 1
            Call AddLineBP(dpP0, dpP1)
            Call AddLineBP(dpP1, DartPt1)
            If udtStyle.LWaist = 2 Then
                dpP0.X = RDart1.X - a
                dpP0.Y = RDart1.Y
                Call AddLineBP(dpP0, CfWaistPt)
                ' FMidHip is also given as the last argument here, and the centre front line uses
                ' the value it is left with. The Front piece was already drawn from the earlier
                ' FMidHip.
                Call Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
                Call AddLineBP(CfWaistPt, FMidHip)

                dpP0.X = RDart1.X + 1
                dpP0.Y = FMidHip.Y
                Call AddLineBP(FMidHip, dpP0)

                dpP0.X = RDart1.X + 1
                dpP0.Y = FMidHip.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = DartPt1.Y - 1
                Call AddLineBP(dpP0, dpP1)

            Else
                ' Without LWaist 2 the facing is a waist strip from RDart1.X - 2 to RDart1.X + 1
                ' (X -6 to -3 in the example), with its right edge dropped to 1 below the dart
                ' point.
                dpP0.X = RDart1.X - a
                dpP0.Y = RDart1.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = CfWaistPt.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = RDart1.X + 1
                dpP0.Y = CfWaistPt.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = DartPt1.Y - 1
                Call AddLineBP(dpP0, dpP1)
            End If
            LegLength = LINELENGTH(CfWaistPt, RDart1)

            ' These two segments close the facing's bottom: across from RDart1.X + 1 to RDart1.X,
            ' then up to the dart point ((-3,-9) to (-4,-9), then (-4,-8) in the example).
            dpP0.X = RDart1.X + 1
            dpP0.Y = DartPt1.Y - 1
            dpP1.X = RDart1.X
            dpP1.Y = DartPt1.Y - 1
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = RDart1.X
            dpP0.Y = DartPt1.Y
            dpP1.X = RDart1.X
            dpP1.Y = DartPt1.Y - 1
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = CfWaistPt.X - 3
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, 129) 'Draw Style Name 
            ' Seams are added to all four layers only when SeamAll > 0, after every outline exists
            ' and before the facings are moved.
            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(131, colYFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(109, colLSFront, True)
            ' The Side Front Facing moves 22 for the taller LWaist 2 facing and 17 otherwise; the
            ' Facing Front moves 10.
            If udtStyle.LWaist = 2 Then
                dpP0.X = 22
            Else
                dpP0.X = 17
            End If
            dpP0.Y = 0
            Call SeparatePieces(131, dpP0)
            dpP0.X = 10
            dpP0.Y = 0
            Call SeparatePieces(129, dpP0)
            ' A waistband is drawn only for LWaist 1 and 4, sized from b and SeamLineLength taken
            ' above.
            Select Case udtStyle.LWaist
                Case 1, 4 'Sailor and Waistband
                    Call SailorWaistband(b, SeamLineLength)
            End Select

        Catch ex As Exception
            ' The failing routine's name is found by reflection and passed with the exception to
            ' GeneralError, so the routine returns without drawing the rest.
            Dim methodName As String
            methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(methodName, ex)

        End Try
    End Sub
    'This is a general procedure that draws the front of the Britches for:
    '   Boyfriend Slacks and High Waisted Boyfriend Slacks

    Friend Sub BoyfriendSlacksFront()

        Try

            'Open Block
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The shared points are reloaded here, so points this routine changes do not depend on
            ' another routine's earlier edits.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            Call BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The waist edge is chosen by LWaist first, and for the dart styles by NumFWaistDarts.
            Select Case udtStyle.LWaist
                Case 3, 12 'Casing, Self Casing
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 7, 9  'Contour Waistband, Contour Waistband with closure
                    ' For a seated figure with a centre front drop, the waist is drawn as two arcs
                    ' meeting at its midpoint. Each arc's middle point lies 0.25 outward from its
                    ' own end, and gdFWaistLength is the sum of both arc lengths.
                    If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                        ' Draw slope CfWaistPt to FSideWaist with Contour in middle 
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        Call AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        Call AddArcBP(CfWaistPt, dpP1, dpP0)
                        gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        Call AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 8 'Elastic
                    Call DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else 'Standard Darts
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                                ' Draw slope CfWaistPt to FSideWaist with Contour in middle 
                                LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If
                            ' A faced waist is added only for LWaist 11 with no darts. LeftBot and
                            ' RightBot are located WaistbandWidth along the side and centre front
                            ' lines.
                            If udtStyle.LWaist = 11 Then
                                dpP1.X = FSideHip.X
                                dpP1.Y = FSideHip.Y + 0.25
                                Call Locate(FSideWaist, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                                Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
                                Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                            End If
                        Case 1
                            Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            'shaping darts are 2.87" and shaping and back darts are 2.375" from side seams
                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' Closure 21 marks the side seam instead of drawing it as a plain line, and adds the
            ' button closure below.
            Select Case udtStyle.LClosure
                Case 21 'Side Raglon Buttons
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    Call AddLineBP(FSideWaist, FSideHip)
            End Select

            ' Seated-figure adjustments (crotch tuck here, hip dart below) are added only when
            ' SeatedFigure is set.
            If udtMeas.SeatedFigure Then Call DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtStyle.LClosure = 21 Then
                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            FilledRectangleMarking(FSideHip)

            ' The knee test matches the sailor front: the knee line is drawn only when the
            ' finished length passes KneeDepth - gdCrotchDepth.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw Grainline
            dpP0.X = FSideHip.X + FHem / 2
            ' The grainline is centred on the hem width: FSideHip.X 0 and FHem 9 put it at X =
            ' 4.5, running from hip level to 2 above the hem.
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FHem / 2
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            ' Crotch length is the crotch arc plus the straight centre front, whether that front
            ' is drawn as fly markings or as a line.
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9 ' Fly Zipper
                    Call DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtMeas.SeatedFigure Then Call DrawFrontHipDart(FSideWaist, FSideHip)

            Call DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)
            ' Hemline style 5 gets a rolled cuff from the knee-level side point; every other style
            ' gets the standard front hemline.
            If udtStyle.PantsHemline = 5 Then
                dpP0.X = FSideHip.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FHem
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                Call StraightLegRolledCuff(dpP0, Ss, Inseam)
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            End If

            ' The cut-on fly extension is added only for a fly zipper closure.
            If udtStyle.LClosure = 9 Then Call CutOnFlyFront(CfWaistPt, FMidHip)

            ' Seams are added before the label is placed.
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            ' The label sits halfway between X = 0 and the side hip, one inch below the dart
            ' length.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108) 'Draw Style Name 

        Catch ex As Exception
            Dim methodName As String
            methodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(methodName, ex)

        End Try
    End Sub
    'This is a general procedure that draws the back of the Britches for:
    '   Boyfriend Slacks and High Waisted Boyfriend Slacks
    Friend Sub BoyfriendSlacksBack()

        'Open Block
        gActiveCAD.SetLayer(-1, 112)
        ' Unlike the two front routines, there is no Try block here, so an exception goes straight
        ' to the caller instead of reaching GeneralError.
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The back length call takes back-specific points and runs before GetBackKneeLine, which
        ' reads its Ss and Inseam.
        Call BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        ' In the dart branch, only NumBWaistDarts values 1 to 3 draw a waist edge here, each with
        ' a WildCut variant.
        Select Case udtStyle.LWaist
            Case 3, 12 'Casing, Self Casing
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 4 ' Boyfriend Slacks Elacstic Back and BoyFriend Jeans
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 8
                If udtStyle.WildCut Then  ' Wild Cut
                    Call DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    Call DrawElasticPantBackDarts(BSideWaist)
                End If
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        If udtStyle.WildCut Then  ' Wild Cut
                            Call DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else

                            Call DrawOneBackPantDart()
                        End If
                    Case 2
                        If udtStyle.WildCut Then  ' Wild Cut
                            Call DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call DrawTwoBackPantDarts()
                        End If
                    Case 3
                        If udtStyle.WildCut Then  ' Wild Cut
                            Call DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            Call DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select
        ' Closure 21 marks the back side seam, and a back button closure is added below.
        Select Case udtStyle.LClosure
            Case 21 'Side Zipper
                Call DrawMarkings(BSideWaist, BSideHip)
            Case Else
                Call AddLineBP(BSideWaist, BSideHip)
        End Select

        'Draw Back side Hip
        FilledRectangleMarking(BSideHip)

        If udtStyle.LClosure = 21 Then
            Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        ' A back hip dart is added only for a seated figure.
        If udtMeas.SeatedFigure Then Call DrawBackHipDart(BSideWaist, BSideHip)
        FilledRectangleMarking(BSideHip)

        'Draw Grainline
        dpP0.X = BSideHip.X - BHem / 2
        ' The back grainline is the mirror of the front one: BSideHip.X 0 and BHem 8 put it at X =
        ' -4.
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BHem / 2
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        ' The knee line is drawn only when the finished length passes KneeDepth - gdCrotchDepth,
        ' and it sets gdBKneeWidth.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        ' Back crotch length is the crotch arc plus the straight centre back line.
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        Call AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' Boyfriend Back Slacks or Highwasited Boyfriend Back Slacks
        Call DrawBoyfriendPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BHem, Ss, Inseam)
        ' Hemline 5 gets a rolled cuff starting at knee level; the check just below draws the
        ' standard hemline for every other value.
        If udtStyle.PantsHemline = 5 Then
            dpP0.X = BSideHip.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BHem
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            Call StraightLegRolledCuff(dpP0, Ss, Inseam)
        End If
        If Not udtStyle.PantsHemline = 5 Then
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        ' Seams are added only when SeamAll > 0, before the label is placed and the piece is
        ' moved.
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)
        ' The label is placed 2 in from the body width on the left and 4 below the centre back
        ' waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112) 'Draw Style Name 
        ' The back layer is moved right by the front side hip X loaded in this routine, separating
        ' it from the front pieces.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub

End Module
