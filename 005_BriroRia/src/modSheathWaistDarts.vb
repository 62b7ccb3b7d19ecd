' Drafts the front waist darts of a sheath bodice or dress, draws the back peplum pleats, and
' returns per-dart front and back widths. Both front subs follow the same path: they read the fin
' lengths, dart points, waist and hip, and set the dart width from hip minus 3/4 minus waist. They
' then test whether the lower dart leg meets the hem (gbFDartHemInt), pass the left-side points
' through LinePt with -dAngle, and draw. Results travel through module fields and through globals
' such as gdpRightDartInt1, gdpLeftDartInt1, gdFStWaistLen and gdpEmpireFRDart. The width
' functions also overwrite the FWDart and BWDart fields that the drafting subs use.
Option Strict Off
Option Explicit On

Module modSheathWaistDarts

    ''' <summary>
    ''' Hem levels filled by GetSkirtFinLength at the start of each front sub; FrontFinLength is the
    ''' hem Y used for the center front and dart hem points.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

    ''' <summary>
    ''' Hem corners: FSideHem is at X = -FHip on the side hem level, and CfHem is at X = 0 on the
    ''' front hem level. Together they give the hem line that GetFrontDartPointHemInt tests the dart
    ''' against.
    ''' </summary>
    Private FSideHem, BSideHem, CbHem, CfHem As modStructures.Point2d

    ''' <summary>
    ''' Set only by SheathFrontDartsForWaist from giFBodySide. SheathFrontDartsForWaistDresses takes
    ''' its own FSideWaist parameter but reads this FSideHip, so it sees whatever value was last
    ''' stored here.
    ''' </summary>
    Private FSideWaist, FSideHip As modStructures.Point2d

    Private CbWaistPt As modStructures.Point2d

    ''' <summary>
    ''' Scratch points reused for center-front, hem and lower-dart reference points; each use sets
    ''' them again before reading.
    ''' </summary>
    Private dpP0, dpP1 As modStructures.Point2d

    Private FWaist, BWaist As Double
    Private FHip, BHip As Double
    Private LegLength As Double
    Private FWDart, BWDart As Double
    ''' <summary>
    ''' Corners where the seam-allowance lines meet: Int2 near the dart apex, Int3 on the right leg
    ''' and Int4 on the left leg.
    ''' </summary>
    Private Int2, Int3, Int4 As modStructures.Point2d

    ''' <summary>
    ''' Waist ends of the current dart's two legs. They are rebuilt for each dart, and
    ''' WaistDartCenter holds the point where a leg meets the hem or the midpoint of the two hem
    ''' intersections.
    ''' </summary>
    Private WaistLeftDart, WaistRightDart, WaistDartCenter As modStructures.Point2d
    Private FDartPt, BDartPt As modStructures.Point2d
    Private FLDartPoint, FUDartPoint As modStructures.Point2d
    Private BLDartPoint, BUDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Scratch endpoints of the seam-allowance lines. Pairs (P0,P1), (P2,P3), (P4,P5) and (P6,P7)
    ''' each define one offset line for FindInt; P0 and P1 are later reused for the hem line.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7 As modStructures.Point2d


    ''' <summary>
    ''' dAngle is the amount the left side is turned through LinePt, always applied with a negative
    ''' sign. FSideWaist shadows the module field of the same name.
    ''' </summary>
    Friend Sub SheathFrontDartsForWaistDresses(ByVal dAngle As Double, ByVal FSideWaist As modStructures.Point2d)

        Dim dpDartMid As modStructures.Point2d

        ' Cleared before GetFrontDartPointHemInt so the branch below reflects only this draft's
        ' hem test.
        gbFDartHemInt = False
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Get front waist dart width
        FWDart = FHip - 3 / 4 - FWaist

        ' Any result under 1/8, negative included, becomes a 1/4 dart. For example, hip 9 and
        ' waist 8.5 give 9 - 0.75 - 8.5 = -0.25, so 0.25 is used.
        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        ' The legs straddle the upper dart point symmetrically. With FWDart = 1.25 and
        ' FUDartPoint.X = -3, the legs sit at X = -3.625 and -2.375, on the FrontFinLength level
        ' rather than at Y = 0.
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
        WaistLeftDart.Y = FrontFinLength

        WaistRightDart.X = FUDartPoint.X + FWDart / 2
        WaistRightDart.Y = FrontFinLength

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)

        ' When the dart reaches the hem, the lower dart point is moved to 1/2 above the hem
        ' intersection, so the dart ends short of the hem.
        If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 1 / 2

        If gbFDartHemInt = True Then

            CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            ' The current leg length goes to LinePt together with -dAngle, and the result replaces
            ' the same point. The left waist end and the left hem intersection are each handled
            ' this way, and the right side is left as is.
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)

            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)

        Else

            ' The lower dart point is above the hem, so the right hem intersection is placed
            ' straight below it on the hem line.
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength

            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength

            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            ' The left hem intersection is not computed on its own. It is the right one passed
            ' through LinePt with -dAngle, so the left leg mirrors the right leg's hem end.
            LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)

        End If

        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)

        ' The midpoint is taken after the left waist end has been moved, so it lies between the
        ' final leg ends.
        LocateMid(WaistRightDart, WaistLeftDart, dpDartMid)
        TrueWaistDartEnd(FUDartPoint, dpDartMid, WaistRightDart, WaistLeftDart)

        ' The center-front point sits at the same height as the right leg's waist end, so
        ' LegLength is the horizontal distance from center front to the dart.
        dpP0.X = 0
        dpP0.Y = WaistRightDart.Y
        AddLineBP(dpP0, WaistRightDart)
        LegLength = LINELENGTH(dpP0, WaistRightDart)
        AddLineBP(WaistLeftDart, FSideWaist)

        ' Front waist seam length with the dart intake left out: center front to the right leg,
        ' plus left leg to side waist. For example, 3 + 5 gives 8.
        gdFStWaistLen = LINELENGTH(WaistLeftDart, FSideWaist) + LegLength

        'Note: This global variable used for Empire Waist
        gdpEmpireFRDart.X = WaistRightDart.X

    End Sub

    ''' <summary>
    ''' Same front dart draft as the dress version, but it sets the side points itself, splits the
    ''' intake across udtStyle.NumFTorsoDarts, places the waist at Y = 0, draws a second dart when
    ''' asked, and can add seam-allowance outlines.
    ''' </summary>
    Friend Sub SheathFrontDartsForWaist(ByVal dAngle As Double)

        gbFDartHemInt = False
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Mirrors the side between body halves. Side 0 puts the side seam on -X and side 1 on +X,
        ' and the waist point is 0.75 in from the hip, matching the 3/4 taken in the dart width.
        ' Any other value leaves both points as they were.
        Select Case giFBodySide

            Case 0
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0

                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth

            Case 1
                FSideWaist.X = FHip - 0.75
                FSideWaist.Y = 0

                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth

        End Select

        'Get front waist dart width
        FWDart = (FHip - 3 / 4 - FWaist) / udtStyle.NumFTorsoDarts

        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = FUDartPoint.X + FWDart / 2
        WaistRightDart.Y = 0

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)

        If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 1 / 2

        If gbFDartHemInt = True Then

            CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)

            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)

            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
            ' In this branch the right leg is drawn to its hem intersection, and the left leg is
            ' drawn to the already moved left intersection.
            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
            DrawWaistDartLeg(WaistLeftDart, gdpLeftDartInt1)

        Else
            ' With no hem intersection, the legs are drawn to the lower dart point before it is
            ' moved. The right leg's hem drop is also drawn from that unmoved point.
            DrawWaistDartLeg(FLDartPoint, WaistRightDart)

            gdpRightDartInt1.X = FLDartPoint.X

            gdpRightDartInt1.Y = FrontFinLength
            DrawWaistDartLeg(FLDartPoint, gdpRightDartInt1)


            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)

            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            DrawWaistDartLeg(FLDartPoint, WaistLeftDart)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength

            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)

            ' Joins the moved hem point to the moved lower dart point, closing the left side below
            ' the dart.
            DrawWaistDartLeg(gdpLeftDartInt1, FLDartPoint)

        End If

        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)

        ' Only one further dart is drawn, whatever count from 2 to 4 is set. It sits 2.25 toward
        ' -X from the first dart, and its upper end is placed relative to the bust point rather
        ' than FUDartPoint.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4

                'FRONT DART 2
                WaistLeftDart.X = FUDartPoint.X - FWDart / 2 - 2.25
                WaistLeftDart.Y = 0
                WaistRightDart.X = FUDartPoint.X + FWDart / 2 - 2.25
                WaistRightDart.Y = 0

                'Bust point
                Dim BustPt As modStructures.Point2d
                BustPt.X = -udtMeas.BustPoint
                ' Bust point height is Cb + 1 - BustDepth - UFDartLength. The new upper dart point
                ' is 2.25 further toward -X and 1 lower than the bust point.
                BustPt.Y = udtMeas.Cb + 1 - udtMeas.BustDepth - udtSetting.UFDartLength

                FUDartPoint.X = BustPt.X - 2.25
                FUDartPoint.Y = BustPt.Y - 1
                FLDartPoint.X = FUDartPoint.X

                LegLength = LINELENGTH(FUDartPoint, BustPt)
                ' For this dart, BustPt is the point LinePt works from, so every second-dart
                ' point, its upper end included, goes through LinePt about BustPt with -dAngle.
                LinePt(BustPt, FUDartPoint, LegLength, -dAngle, FUDartPoint)

                ' When the dart meets the hem, the legs run to gdpRightDartInt2 and
                ' gdpLeftDartInt2. The center line goes to the midpoint between them instead of to
                ' a lower dart point.
                If gbFDartHemInt = True Then
                    LegLength = LINELENGTH(BustPt, WaistRightDart)
                    LinePt(BustPt, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(BustPt, gdpRightDartInt2)
                    LinePt(BustPt, gdpRightDartInt2, LegLength, -dAngle, gdpRightDartInt2)
                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                    LegLength = LINELENGTH(BustPt, WaistLeftDart)
                    LinePt(BustPt, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    LegLength = LINELENGTH(BustPt, gdpLeftDartInt2)
                    LinePt(BustPt, gdpLeftDartInt2, LegLength, -dAngle, gdpLeftDartInt2)
                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                    LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                    DrawDartCenter(FUDartPoint, WaistDartCenter)

                Else

                    LegLength = LINELENGTH(BustPt, WaistRightDart)
                    LinePt(BustPt, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(BustPt, FLDartPoint)
                    LinePt(BustPt, FLDartPoint, LegLength, -dAngle, FLDartPoint)
                    DrawDartLeg(FLDartPoint, WaistRightDart)
                    LegLength = LINELENGTH(BustPt, WaistLeftDart)
                    LinePt(BustPt, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    DrawDartLeg(FLDartPoint, WaistLeftDart)
                    DrawDartCenter(FUDartPoint, FLDartPoint)

                End If

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

        End Select

        ' The first dart's points are fetched again and its waist legs rebuilt, so the
        ' seam-allowance work below outlines the first dart, not the second one.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = FUDartPoint.X + FWDart / 2
        WaistRightDart.Y = 0

        '''Get Seamline Points

        If udtSetting.SeamAll > 0 Then

            ' P0–P1 come from the right leg and P2–P3 from the left leg after LinePt; each pair is
            ' offset by SeamAll. The two legs use opposite signs of gdRAngle, and FindInt of the
            ' two lines gives the apex corner Int2.
            Locate(WaistRightDart, FUDartPoint, udtSetting.SeamAll, P0)
            Locate(FUDartPoint, WaistRightDart, udtSetting.SeamAll, P1)

            LinePt(WaistRightDart, P0, udtSetting.SeamAll, gdRAngle, P0)
            LinePt(FUDartPoint, P1, udtSetting.SeamAll, -gdRAngle, P1)

            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, dpP0)

            Locate(dpP0, FUDartPoint, udtSetting.SeamAll, P2)
            Locate(FUDartPoint, dpP0, udtSetting.SeamAll, P3)

            LinePt(dpP0, P2, udtSetting.SeamAll, -gdRAngle, P2)
            LinePt(FUDartPoint, P3, udtSetting.SeamAll, gdRAngle, P3)

            FindInt(P0, P1, P2, P3, Int2)

            ' Y falls below the waist at 0, so this is true when the hem lies above the lower dart
            ' end. For example, a hem at -3 with LFDartLength 5 gives -3 > -5, and the dart is cut
            ' at the hem.
            If FrontFinLength > -udtSetting.LFDartLength Then

                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength

                ' WaistDartCenter is where the right leg, running toward (FUDartPoint.X,
                ' -LFDartLength), crosses the hem line from X = 0 to X = -FHip.
                FindInt(WaistRightDart, dpP1, P0, P1, WaistDartCenter)

                Locate(WaistRightDart, WaistDartCenter, udtSetting.SeamAll, P4)
                Locate(WaistDartCenter, WaistRightDart, udtSetting.SeamAll, P5)

                LinePt(WaistRightDart, P4, udtSetting.SeamAll, -gdRAngle, P4)
                LinePt(WaistDartCenter, P5, udtSetting.SeamAll, gdRAngle, P5)

                DrawWaistDartLeg(P4, P5)

                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                ' Same crossing for the left leg. Both the leg and the crossing then go through
                ' LinePt with -dAngle before their offset line is built.
                FindInt(WaistLeftDart, dpP1, P0, P1, WaistDartCenter)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)

                LegLength = LINELENGTH(FUDartPoint, WaistDartCenter)
                LinePt(FUDartPoint, WaistDartCenter, LegLength, -dAngle, WaistDartCenter)

                Locate(WaistLeftDart, WaistDartCenter, udtSetting.SeamAll, P6)
                Locate(WaistDartCenter, WaistLeftDart, udtSetting.SeamAll, P7)

                LinePt(WaistLeftDart, P6, udtSetting.SeamAll, gdRAngle, P6)
                LinePt(WaistDartCenter, P7, udtSetting.SeamAll, -gdRAngle, P7)

                DrawWaistDartLeg(P6, P7)

                ' P0 and P1 now hold the hem line, so Int3 and Int4 are where the offset leg lines
                ' meet the hem and the apex lines.
                FindInt(P0, P1, P4, P5, Int3)
                FindInt(P2, P3, P6, P7, Int4)

                DrawWaistDartLeg(P4, Int2)
                DrawWaistDartLeg(Int4, Int2)

            Else

                ' The dart ends above the hem, so the lower offset lines run to FLDartPoint. P0–P1
                ' still hold the right upper seam line here, so Int3 and Int4 are the corners at
                ' each leg.
                Locate(WaistRightDart, FLDartPoint, udtSetting.SeamAll, P4)
                Locate(FLDartPoint, WaistRightDart, udtSetting.SeamAll, P5)

                LinePt(WaistRightDart, P4, udtSetting.SeamAll, -gdRAngle, P4)
                LinePt(FLDartPoint, P5, udtSetting.SeamAll, gdRAngle, P5)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)

                LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
                LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)

                Locate(WaistLeftDart, FLDartPoint, udtSetting.SeamAll, P6)
                Locate(FLDartPoint, WaistLeftDart, udtSetting.SeamAll, P7)

                LinePt(WaistLeftDart, P6, udtSetting.SeamAll, gdRAngle, P6)
                LinePt(FLDartPoint, P7, udtSetting.SeamAll, -gdRAngle, P7)

                FindInt(P0, P1, P4, P5, Int3)
                FindInt(P2, P3, P6, P7, Int4)

                DrawWaistDartLeg(Int3, Int2)
                DrawWaistDartLeg(Int3, P5)
                DrawWaistDartLeg(Int4, P7)
                DrawWaistDartLeg(Int4, Int2)

                ' The hem point below the upper dart point goes through LinePt with -dAngle, and a
                ' seam-offset point is built from it. A second, unmoved hem point SeamAll toward
                ' -X closes the right side.
                dpP0.X = FUDartPoint.X
                dpP0.Y = FrontFinLength

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, -dAngle, dpP0)
                Locate(dpP0, P0, udtSetting.SeamAll, P0)
                LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                DrawWaistDartLeg(P0, P7)
                dpP0.X = FUDartPoint.X - udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                DrawWaistDartLeg(dpP0, P5)

            End If

        End If

    End Sub

    ''' <summary>
    ''' BUDartPoint is passed ByVal, so its shifts stay local. The two waist points are ByRef, and
    ''' the caller gets back the last pleat's positions.
    ''' </summary>
    Friend Sub PeplumBackWaistPleats(ByVal BUDartPoint As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d)

        Dim dBCVWOffset, dFCVWOffset As Double
        Dim dpPleat As modStructures.Point2d

        GetDressWaistLength(FrontFinLength, BackFinLength)

        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength

        ' The pleat width is taken from the incoming waist points. Below 1/8 it becomes 1/4, as in
        ' the front darts.
        BWDart = System.Math.Abs(WaistRightDart.X - WaistLeftDart.X)
        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        Select Case udtStyle.BDarts

            ' A first pleat is drawn only when udtStyle.BDarts is below 1 or above 2. Its legs run
            ' from points BWDart/2 either side of BUDartPoint, so the legs stay parallel rather
            ' than meeting at a point.
            Case Is < 1, Is > 2
                dpPleat.X = BUDartPoint.X + BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)
                dpPleat.X = BUDartPoint.X - BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)
        End Select

        ' Spacing between pleats and the step of each pleat's end. Counts other than 2 to 4 leave
        ' both at zero, and none of the blocks below then draw.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dFCVWOffset = 2
                dBCVWOffset = 1

            Case 3
                dFCVWOffset = 1.5
                dBCVWOffset = 0.75

            Case 4
                dFCVWOffset = 1
                dBCVWOffset = 0.5

        End Select

        ' Each later pleat starts dFCVWOffset past the previous right leg, keeps width BWDart, and
        ' ends dBCVWOffset further along Y. For example, with 2 pleats, a right leg at 3 and
        ' BWDart 1, the next pleat spans 5 to 6 with its center at 5.5.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2
                dpPleat.X = BUDartPoint.X + BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)
                dpPleat.X = BUDartPoint.X - BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset

        ' The third pleat, drawn only for counts 3 and 4, repeats the step from the second pleat's
        ' right leg.
        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                dpPleat.X = BUDartPoint.X + BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = BUDartPoint.X - BWDart / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

        End Select

        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset

        ' The fourth pleat is drawn only for count 4.
        Select Case udtStyle.NumBTorsoDarts
            Case 4

                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2
                dpPleat.X = BUDartPoint.X + BWDart / 2
                dpPleat.Y = BUDartPoint.Y

                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = BUDartPoint.X - BWDart / 2
                dpPleat.Y = BUDartPoint.Y

                DrawDartLeg(dpPleat, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y

                DrawDartCenter(BUDartPoint, dpP0)

        End Select

    End Sub

    ''' <summary>
    ''' Returns the per-dart front width and also stores it in the FWDart field. The parameters
    ''' shadow the module's FWaist and FHip.
    ''' </summary>
    Friend Function GetFrontDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements
        Select Case udtStyle.WaistFit
            ' WaistFit 2 takes 1 inch at the side, and every other fit takes 3/4. For example, hip
            ' 10, waist 8 and two darts give 0.5 here, against 0.625 for other fits.
            Case 2

                Select Case udtStyle.NumFTorsoDarts

                    ' Dart counts outside 0 to 4 match no case, so the previous FWDart value is
                    ' returned.
                    Case 0
                        FWDart = 0

                    Case 1
                        FWDart = FHip - 1 - FWaist


                    Case 2
                        FWDart = (FHip - 1 - FWaist) / 2


                    Case 3
                        FWDart = (FHip - 1 - FWaist) / 3


                    Case 4
                        FWDart = (FHip - 1 - FWaist) / 4

                End Select

            Case Else
                Select Case udtStyle.NumFTorsoDarts

                    Case 0
                        FWDart = 0

                    Case 1
                        FWDart = FHip - 3 / 4 - FWaist


                    Case 2
                        FWDart = (FHip - 3 / 4 - FWaist) / 2


                    Case 3
                        FWDart = (FHip - 3 / 4 - FWaist) / 3


                    Case 4
                        FWDart = (FHip - 3 / 4 - FWaist) / 4

                End Select

        End Select

        ' Only negative widths become 1/4. A small positive width, such as 0.05, is kept, unlike
        ' the 1/8 threshold in the drafting subs.
        If FWDart < 0 Then FWDart = 1 / 4

        Return FWDart

    End Function

    ''' <summary>
    ''' Back counterpart of GetFrontDartWidth, using NumBTorsoDarts and storing into the BWDart
    ''' field that PeplumBackWaistPleats also uses. Counts outside 0 to 4 return the previous BWDart
    ''' value, and a negative result becomes 1/4.
    ''' </summary>
    Friend Function GetBackDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements
        Select Case udtStyle.WaistFit

            Case 2
                Select Case udtStyle.NumBTorsoDarts

                    Case 0
                        BWDart = 0

                    Case 1
                        BWDart = BHip - 1 - BWaist


                    Case 2
                        BWDart = (BHip - 1 - BWaist) / 2


                    Case 3
                        BWDart = (BHip - 1 - BWaist) / 3


                    Case 4
                        BWDart = (BHip - 1 - BWaist) / 4

                End Select


            Case Else
                Select Case udtStyle.NumBTorsoDarts

                    Case 0
                        BWDart = 0

                    Case 1
                        BWDart = BHip - 3 / 4 - BWaist


                    Case 2
                        BWDart = (BHip - 3 / 4 - BWaist) / 2


                    Case 3
                        BWDart = (BHip - 3 / 4 - BWaist) / 3


                    Case 4
                        BWDart = (BHip - 3 / 4 - BWaist) / 4

                End Select

        End Select

        If BWDart < 0 Then BWDart = 1 / 4

        Return BWDart

    End Function

End Module
