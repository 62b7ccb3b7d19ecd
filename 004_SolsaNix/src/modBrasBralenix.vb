' Drafts bra pattern pieces on the active CAD drawing. SeamlessBra builds a front piece and a back
' piece, and PastiesFront builds a front piece only. Both routines first get body measurements
' from shared helpers (cup adjustment, chest, waist, front dart point, neckline). They then place
' points by rotating and intersecting lines around the front dart point and draw outlines on layer
' 100 (front) or 104 (back), adding stretch scaling, seams and straps when the settings ask for
' them. All intermediate points and sizes are module-level fields that both routines overwrite,
' and the finished edge lengths are written to the gd*Length globals.
Option Explicit On
Module modBrasBralenix

    ''' <summary>
    ''' Construction geometry shared by both routines: centre front lies on X = 0, and the back is
    ''' laid out toward negative X, reaching centre back at X = -gdBodyWidth.
    ''' </summary>
    Private ScalePoint As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private CBTop As modStructures.Point2d
    Private CBBottom As modStructures.Point2d
    Private BWaistLeft As modStructures.Point2d
    Private BWaistRight As modStructures.Point2d
    Private BWaistDartAngle As Double
    Private FHip As Double
    Private BHip As Double
    Private SideDartAngle As Double
    Private WaistDartAngle As Double
    Private BDartPoint As modStructures.Point2d
    Private FArmDepth As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d
    Private SideDartCenter As modStructures.Point2d
    Private SideDartPt As modStructures.Point2d
    Private WaistDartPt As modStructures.Point2d
    Private WaistDartCenter As modStructures.Point2d
    Private SideTop As modStructures.Point2d
    Private SideBottom As modStructures.Point2d
    Private WaistLeft As modStructures.Point2d
    Private WaistRight As modStructures.Point2d
    Private FWaist As Double
    Private BChest As Double
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Private BodSideseam As Double
    Private FChest As Double
    Private Cwd As Double
    Private Depth As Double
    Private BWaist As Double
    Private SideWaist As modStructures.Point2d
    Private FUDartPoint As modStructures.Point2d
    Private LegLength As Double
    Private Int1 As modStructures.Point2d
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private dAngle As Double
    Private CbWaist As Double
    Private BWaistDart As Double
    Private ArmDepth As modStructures.Point2d
    Private BustAdj As Double

    Friend Sub SeamlessBra()
        Dim dX As Double

        'Adjust the measurement for the cup size
        Try
            ' The helpers fill their arguments by reference, and the order matters because
            ' CalcNeckShoulderPoints takes the cup adjustment returned by the first call.
            BraBustCupAdjustment(BustAdj)
            GetBraChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' dX is half the length of the short centre-front line, and it is also how far above
            ' and below the dart point's height the neck and waist ends sit.
            dX = 0.5

            'Assign measurements from settings and measurement file
            Depth = udtMeas.Cb / 2
            ' Because Depth is Cb/2, CbWaist always works out to 1: (Cb/2 + 1) - Cb/2.
            CbWaist = (Depth + 1) - udtMeas.Cb / 2
            Cwd = udtMeas.BraBustPt

            'Draw the back of the bra
            BWaistDart = GetBackDartWidth(BWaist, BHip)

            ' For example, gdBodyWidth 10 and BChest 8 put BArmDepth at X = -2, Y = Depth.
            BSideWaist.X = -(gdBodyWidth - BWaist)
            BSideWaist.Y = 0
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth

            'Draw back side
            LocateMid(gdpFNeckPt, gdpFShldPt, ShoulderRight)
            CalcBodiceSideBustDart(WaistLeft, WaistRight, SideTop, SideBottom, SideWaist, ArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)

            ' The side dart angle is doubled. ShoulderRight is first cut to BraHeight from the
            ' dart point, then swung by that angle about the dart point to give ShoulderLeft at
            ' the same radius.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            SideDartAngle = SideDartAngle * 2
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)

            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Half the waist dart angle is applied to each waist leg in opposite directions. Each
            ' leg is then cut to BustRadius from the dart point, so both lower cup corners sit at
            ' bust radius.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistRight, WaistLeft)
            WaistDartAngle = WaistDartAngle / 2

            LegLength = LINELENGTH(WaistRight, FUDartPoint)
            LinePt(FUDartPoint, WaistRight, LegLength, -WaistDartAngle, WaistRight)
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)

            LegLength = LINELENGTH(WaistLeft, FUDartPoint)
            LinePt(FUDartPoint, WaistLeft, LegLength, WaistDartAngle, WaistLeft)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)


            'Locate the front armhole and side waist
            dpP0.X = BArmDepth.X + 1
            dpP0.Y = FUDartPoint.Y + 1.25
            dpP1.X = BArmDepth.X + 1.375
            dpP1.Y = FUDartPoint.Y - 1.75

            P0.X = BArmDepth.X
            P0.Y = FUDartPoint.Y + 1.25
            FindInt(P0, ShoulderLeft, dpP0, dpP1, FArmDepth)
            P0.X = BArmDepth.X
            P0.Y = FUDartPoint.Y - 1.75
            FindInt(P0, WaistLeft, dpP0, dpP1, FSideWaist)

            'Saving for reference
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y
            dpP1.X = -(FChest)
            dpP1.Y = FUDartPoint.Y
            FindInt(dpP0, dpP1, FArmDepth, FSideWaist, Int1)

            SideDartAngle = CalcAngle(FUDartPoint, ShoulderRight, ShoulderLeft)
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)

            ' The back waist dart has its apex just above the dart point on the dart centre, with
            ' legs on the CbWaist line. For example, gdBodyWidth 10, Cwd 4 and BWaistDart 1 give
            ' apex X -5.5 and legs at -5 and -6. Half of that angle is kept.
            dpP0.X = -(gdBodyWidth - Cwd - BWaistDart / 2)
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = -(gdBodyWidth - Cwd - BWaistDart)
            dpP1.Y = CbWaist
            dpP2.X = -(gdBodyWidth - Cwd)
            dpP2.Y = CbWaist
            BWaistDartAngle = CalcAngle(dpP0, dpP1, dpP2)
            BWaistDartAngle = BWaistDartAngle / 2

            'Locate the back waist dart points 
            dpP0.X = -(gdBodyWidth)
            dpP0.Y = FUDartPoint.Y + 0.5
            dpP1.X = BArmDepth.X
            dpP1.Y = FUDartPoint.Y + 1.25
            P0.X = -(gdBodyWidth - Cwd - BWaistDart / 2)
            P0.Y = FUDartPoint.Y + udtSetting.BraCbHeight
            P1.X = -(gdBodyWidth - Cwd - BWaistDart / 2)
            P1.Y = 0
            FindInt(dpP0, dpP1, P0, P1, BDartPoint)

            'Locate Waist Right and Left
            dpP0.X = -(gdBodyWidth - Cwd - BWaistDart)
            dpP0.Y = CbWaist
            LegLength = LINELENGTH(dpP0, BDartPoint)
            LinePt(BDartPoint, dpP0, LegLength, -BWaistDartAngle, BWaistRight)
            Locate(BDartPoint, BWaistRight, 2, BWaistRight)

            dpP0.X = -(gdBodyWidth - Cwd)
            dpP0.Y = CbWaist
            LegLength = LINELENGTH(dpP0, BDartPoint)
            LinePt(BDartPoint, dpP0, LegLength, BWaistDartAngle, BWaistLeft)
            Locate(BDartPoint, BWaistLeft, 2, BWaistLeft)

            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            'Locate CB Top and Bottom
            dpP0.X = -(gdBodyWidth)
            dpP0.Y = FUDartPoint.Y + ((udtSetting.BraCbHeight / 2) - 0.125)
            LegLength = LINELENGTH(dpP0, BDartPoint)
            LinePt(BDartPoint, dpP0, LegLength, BWaistDartAngle, CBTop)

            dpP0.X = -(gdBodyWidth)
            dpP0.Y = FUDartPoint.Y - ((udtSetting.BraCbHeight / 2) + 0.125)
            LegLength = LINELENGTH(dpP0, BDartPoint)
            LinePt(BDartPoint, dpP0, LegLength, BWaistDartAngle, CBBottom)

            ' P2 is laid off from CBBottom along the centre back at the CBTop-to-dart-point
            ' length, then turned by the angle the centre back subtends at BDartPoint.
            LegLength = LINELENGTH(CBTop, BDartPoint)
            Locate(CBBottom, CBTop, LegLength, P2)
            dAngle = CalcAngle(CBTop, BDartPoint, CBBottom)
            LinePt(CBBottom, P2, LegLength, -dAngle, P2)

            ' If P2 falls left of CBBottom it is turned through 180 degrees so that it points
            ' toward the side, which lies at larger X. BWaistLeft is then derived from that
            ' direction.
            If P2.X < CBBottom.X Then
                LinePt(CBBottom, P2, LegLength, DEG2RAD(180), P2)
            End If
            LinePt(CBBottom, P2, LegLength, -BWaistDartAngle, BWaistLeft)


            ' Front piece on layer 100. The centre-front line is 2*dX long and centred on the dart
            ' point's height.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y + dX
            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y - dX
            AddLineBP(dpP0, dpP1)
            ' ShoulderLeft is replaced by the midpoint of the top edge. The notch, the armhole
            ' line and the strap heights below all use this midpoint.
            LocateMid(ShoulderRight, ShoulderLeft, ShoulderLeft)
            dpP0.X = ShoulderLeft.X + udtSetting.FStrapOffset
            dpP0.Y = ShoulderLeft.Y - 0.25
            DrawNotch(ShoulderLeft, dpP0)
            AddLineBP(ShoulderLeft, FArmDepth)
            ' LegLength holds the armhole line length, which feeds the neck total. The circle
            ' marks go 1 in from each end of that line.
            LegLength = LINELENGTH(ShoulderLeft, FArmDepth)
            Locate(ShoulderLeft, FArmDepth, 1, P0)
            Locate(FArmDepth, ShoulderLeft, 1, P1)
            CircleMarking(P0)
            CircleMarking(P1)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y + dX
            ' ShoulderRight is pulled 1 toward the centre-front top. dLength is the arc length
            ' from the armhole mark P0 through ShoulderLeft to ShoulderRight.
            Locate(ShoulderRight, dpP0, 1, ShoulderRight)
            CircleMarking(ShoulderRight)
            Dim dLength As Double
            dLength = LENGTHOFARC(P0, ShoulderLeft, ShoulderRight)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y + dX

            'Find Neckline - and add a mark for the front
            LocatePtArc(dpP0, ShoulderRight, ShoulderLeft, 1, P0)
            CircleMarking(P0)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y + dX
            AddArcBP(ShoulderLeft, ShoulderRight, dpP0)
            ' gdFNeckLength is the neck arc plus the armhole line, minus dLength.
            gdFNeckLength = LENGTHOFARC(ShoulderLeft, ShoulderRight, dpP0) + LegLength
            gdFNeckLength = gdFNeckLength - dLength

            ' The waist ends are pulled 1 toward the centre-front bottom and 1 toward FSideWaist,
            ' and gdFWaistLength sums the two straight waist lines.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - dX
            Locate(WaistRight, dpP0, 1, WaistRight)
            CircleMarking(WaistRight)
            Locate(WaistLeft, FSideWaist, 1, WaistLeft)
            CircleMarking(WaistLeft)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - dX
            AddLineBP(dpP0, WaistRight)
            LegLength = LINELENGTH(dpP0, WaistRight)
            AddLineBP(FSideWaist, WaistLeft)
            gdFWaistLength = LINELENGTH(FSideWaist, WaistLeft) + LegLength
            ' The gap between WaistLeft and WaistRight is bridged by an arc through a point 0.2
            ' below their midpoint.
            LocateMid(WaistLeft, WaistRight, P0)
            P0.Y = P0.Y - 0.2
            AddArcBP(WaistLeft, P0, WaistRight)
            AddLineBP(FArmDepth, FSideWaist)

            'DOG Line
            dpP0.X = -1
            dpP0.Y = FUDartPoint.Y + dX
            dpP1.X = FSideWaist.X + 1
            dpP1.Y = FUDartPoint.Y + dX
            DrawDOGS(dpP0, dpP1)
            dpP0.X = FUDartPoint.X - 1
            dpP0.Y = FUDartPoint.Y
            gsPieceName = "Bra Front"
            DrawText(dpP0, 100)

            ' The side seam is drawn again on layer 104 so the back piece carries its own copy.
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            AddLineBP(FArmDepth, FSideWaist)

            ' The back top edge runs CBTop to BDartPoint to FArmDepth, and gdBNeckLength is the
            ' sum of both segments.
            AddLineBP(BDartPoint, FArmDepth)
            LegLength = LINELENGTH(BDartPoint, FArmDepth)
            AddLineBP(CBTop, BDartPoint)
            gdBNeckLength = LINELENGTH(BDartPoint, CBTop) + LegLength


            AddLineBP(CBTop, CBBottom)
            ' The lower back edge is an arc from CBBottom to FSideWaist, through a point 0.25 from
            ' CBBottom turned off the centre back by -gdRAngle.
            Locate(CBBottom, CBTop, 0.25, P0)
            LinePt(CBBottom, CBTop, 0.25, -gdRAngle, P0)
            AddArcBP(CBBottom, P0, FSideWaist)
            gdBWaistLength = LENGTHOFARC(CBBottom, P0, FSideWaist)

            'DOG Line
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = FUDartPoint.Y
            dpP1.X = FSideWaist.X - 1
            dpP1.Y = FUDartPoint.Y
            DrawDOGS(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = FSideWaist.Y + 2
            gsPieceName = "Bra Back"
            DrawText(dpP0, 104)

            'Stretch Areas
            If udtSetting.BraStretchType0 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction0
                ScalePoint.Y = 1
                ScaleSelectedPieces(100, dpP0, ScalePoint)
            End If
            If udtSetting.BraStretchType2 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction2
                ScalePoint.Y = 1
                ScaleSelectedPieces(104, dpP0, ScalePoint)
            End If

            'Add Seams to front and back
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(104, colUBack, True)
            End If

            'Separate Pieces
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(104, dpP0)

            'Straps
            Select Case udtStyle.StrapStyle
                Case 1
                    Straps(ShoulderLeft.Y + 3, 25)
                Case 2
                    ShapedStraps(ShoulderLeft.Y + 3)
            End Select
            Return

        Catch ex As Exception
            ' Any exception is reported with the method name, and the remaining drawing steps are
            ' skipped.
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Drafts a single front cup piece from the same dart-point construction as SeamlessBra. Here
    ''' the whole cup edge is drawn as one arc, and both dart legs are drawn.
    ''' </summary>
    Friend Sub PastiesFront()


        'Adjust the measurement for the cup size
        Try
            BraBustCupAdjustment(BustAdj)
            GetBraChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Adjust for stretch reduction
            FChest = FChest * udtSetting.StretchReduction
            BChest = BChest * udtSetting.StretchReduction
            FWaist = FWaist * udtSetting.StretchReduction
            BWaist = BWaist * udtSetting.StretchReduction
            Dim dX = 1 + udtSetting.BraHeight / 8

            'Assign measurements from settings and measurement file
            Depth = udtMeas.Cb / 2
            CbWaist = (Depth + 1) - udtMeas.Cb / 2
            Cwd = udtMeas.BraBustPt
            BWaistDart = BraBackDartWidth()
            ' With CbWaist equal to 1, BodSideseam is Depth - 0.625, so BSideWaist.Y is 0.625
            ' whatever Cb is.
            BodSideseam = Depth - (CbWaist - 0.375)

            'Locate the sidewaist at the Smaller Waist.
            BSideWaist.X = -(gdBodyWidth - BWaistDart - BWaist)
            BSideWaist.Y = (Depth - BodSideseam)

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth

            'Draw back side
            LocateMid(gdpFNeckPt, gdpFShldPt, ShoulderRight)
            ' This variant returns the side dart angle directly. It is doubled and used to swing
            ' ShoulderRight, already cut to BraHeight, into ShoulderLeft.
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            SideDartAngle = SideDartAngle * 2
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)

            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            WaistDartAngle = CalcAngle(FUDartPoint, WaistRight, WaistLeft)
            WaistDartAngle = WaistDartAngle / 2

            LegLength = LINELENGTH(WaistRight, FUDartPoint)
            LinePt(FUDartPoint, WaistRight, LegLength, -WaistDartAngle, WaistRight)
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)

            LegLength = LINELENGTH(WaistLeft, FUDartPoint)
            LinePt(FUDartPoint, WaistLeft, LegLength, WaistDartAngle, WaistLeft)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            ' The angles are re-measured from the adjusted points, and half the side dart angle is
            ' used to turn WaistLeft about the dart point.
            SideDartAngle = CalcAngle(FUDartPoint, ShoulderRight, ShoulderLeft)
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
            SideDartAngle = SideDartAngle / 2

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'Add the darts
            LegLength = LINELENGTH(FUDartPoint, WaistLeft)
            LinePt(FUDartPoint, WaistLeft, LegLength, -SideDartAngle, WaistLeft)

            ' The cup edge is one arc from WaistLeft through the top point ShoulderRight to
            ' WaistRight, and its length becomes gdFNeckLength.
            AddArcBP(WaistLeft, ShoulderRight, WaistRight)
            gdFNeckLength = LENGTHOFARC(WaistLeft, ShoulderRight, WaistRight)

            DrawDartLeg(FUDartPoint, WaistRight)
            DrawDartLeg(FUDartPoint, WaistLeft)


            'Straight lines
            AddLineBP(WaistRight, WaistLeft)
            dpP0.X = ShoulderRight.X
            dpP0.Y = ShoulderRight.Y - 0.125
            CircleMarking(ShoulderRight)
            ' The style text sits 2 below the top point, and a 2-long grainline runs 1 to its
            ' left, from 1 to 3 below it.
            dpP0.X = ShoulderRight.X
            dpP0.Y = ShoulderRight.Y - 2
            DrawStyleText(dpP0, 100)
            dpP0.X = ShoulderRight.X - 1
            dpP0.Y = ShoulderRight.Y - 1
            dpP1.X = ShoulderRight.X - 1
            dpP1.Y = ShoulderRight.Y - 3
            DrawGrainline(dpP0, dpP1)

            ' The scale origin dpP0 is the grainline start here.
            If udtSetting.BraStretchType0 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction0
                ScalePoint.Y = 1
                ScaleSelectedPieces(100, dpP0, ScalePoint)
            End If

            'Add Seams to front
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
            End If

            'Straps
            Select Case udtStyle.StrapStyle
                Case 1
                    Straps(ShoulderLeft.Y + 5, 25)
                Case 2
                    ShapedStraps(ShoulderLeft.Y + 5)
            End Select
            Return

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
