' Drafts the four pieces of a strapless sheath. StraplessSheathStraightFront builds the front and
' side front from body measurements, style settings and a bust contour width from GetContourDist.
' It then passes its side seam length to StraplessSheathBack so that the back side seams match it.
' Both routines share the module-level points and lengths, so the back fetches chest, hip and
' waist again and overwrites WaistRightDart and WaistLeftDart. Each piece is drawn on its own
' layer (front 0, center back 1, side front 2, side back 3), gets seams, and is then shifted
' sideways by SeparatePieces.
Option Strict On

Imports CADEngineCAMEO.NET
Module modStraplessSheaths
    ''' <summary>
    ''' Shared construction points; dpP0, dpP1 and P0 are scratch values reused for most segments,
    ''' so each use sets both coordinates first.
    ''' </summary>
    Dim dpP0, dpP1, FSideWaist, FUDartPoint, BUDartPoint, BLDartPoint As modStructures.Point2d
    Private FChest As Double
    Private Depth As Double
    Private FSw As Double
    Private Ff As Double
    Dim MidShlth, BSideWaist, BArmDepth As modStructures.Point2d
    Dim P0, P1, Int1 As modStructures.Point2d
    Private LegLength As Double
    Private XOffset As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private FrontFinLength As Double
    Dim FArmDepth As modStructures.Point2d
    Private BWDart As Double
    Dim TopLDart, TopRDart, SideDartCenter, SideDartPt As modStructures.Point2d
    Private BChest As Double
    Private FShHt As Double
    Private FWDart As Double
    Dim SideTop, SideBottom As modStructures.Point2d
    Private BustAdj As Double
    Private BWaist As Double
    Dim TopBod, RContour, LContour, BLContour, BRContour, CTContour, CBContour As modStructures.Point2d
    Private SideDartAngle, CenterContourAngle, ContourDist As Double
    Dim RDartPt, LDartPt, TopNt, BotNt As modStructures.Point2d
    Private FSideLength, FShRise As Double
    Dim DartPoint1, WaistRightDart, WaistLeftDart As modStructures.Point2d
    Private HemAllowance As Double
    Private BackFinLength As Double

    ''' <summary>
    ''' Works out the shoulder, bust apex, dart and contour geometry, then draws the front on layer
    ''' 0 and the side front on layer 2. It adds the skirt, labels, seams and spacing before it
    ''' calls the back. GeneralError reports any exception under this method's name.
    ''' </summary>
    Friend Sub StraplessSheathStraightFront()
        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ContourDist = GetContourDist()

            HemAllowance = udtSetting.SeamAll
            ' Ff is the height used for the neck end of the shoulder. Depth, two thirds of Cf,
            ' sets the chest and armhole level.
            Ff = udtMeas.Cf + 2.75

            FSw = udtMeas.FWidth / 2
            Depth = udtMeas.Cf / 3 * 2
            ' FShHt is the shoulder tip height by Pythagoras, with gdFSlope as hypotenuse and FSw
            ' as the horizontal leg. For example, with FSw 7, ShLth 5 and Ff - FShHt 3, the root
            ' below is 4, so FShRise is 3. The shoulder then runs from (-3, Ff) to (-7, FShHt),
            ' which is exactly 5 long.
            FShHt = Math.Sqrt(gdFSlope ^ 2 - FSw ^ 2)

            ' Calculate sweep to shoulder point
            FShRise = FSw - Math.Sqrt(udtMeas.ShLth ^ 2 - (Ff - FShHt) ^ 2)

            FUDartPoint.X = -udtSetting.DartPtHorz
            FUDartPoint.Y = Ff - udtSetting.DartPtVert

            ' The dart legs start 0.25 either side of the apex. Like DartPoint1, they are raised
            ' by twice the bust cup adjustment.
            RDartPt.X = FUDartPoint.X - 0.25
            RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)
            LDartPt.X = FUDartPoint.X + 0.25
            LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

            DartPoint1.X = FUDartPoint.X
            DartPoint1.Y = FUDartPoint.Y + (BustAdj * 2)

            CalcSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The length from chest line to hip-based side point is stored globally in
            ' gdFSideseamLength.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -(gdBodyWidth - (BHip - 0.75))
            dpP1.Y = 0
            gdFSideseamLength = LINELENGTH(dpP0, dpP1)

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2)

            ' FArmDepth is moved 0.5 toward FSideWaist, then 0.5 toward center, then lowered by
            ' Armdrop.
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            FArmDepth.Y = FArmDepth.Y - udtSetting.Armdrop

            ' One torso dart takes the whole hip-to-waist difference, and two darts split it in
            ' half, with a minimum of 0.25 each. For example, FHip 10 and FWaist 8 give 1.25, or
            ' 0.625 each with two darts.
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    FWDart = (FHip - 0.75) - FWaist
                    If FWDart < 0.25 Then FWDart = 0.25
                Case 2
                    FWDart = ((FHip - 0.75) - FWaist) / 2
                    If FWDart < 0.25 Then FWDart = 0.25
            End Select

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            gdSloperYOffset = 0
            dpP0.X = -FShRise
            dpP0.Y = Ff
            dpP1.X = -FSw
            dpP1.Y = FShHt

            LocateMid(dpP0, dpP1, MidShlth)

            ' dpP0 has FArmDepth's Y, so FindInt meets the shoulder-midpoint-to-apex line with the
            ' horizontal at armhole depth.
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y
            FindInt(MidShlth, DartPoint1, FArmDepth, dpP0, TopBod)
            Locate(TopBod, MidShlth, 1, TopBod)

            ' The contour points sit at right angles either side of the apex line, half the
            ' contour distance out.
            Locate(TopBod, DartPoint1, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)

            Locate(TopBod, DartPoint1, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

            ' These two center front points lie ContourDist - 0.125 apart around the raised apex
            ' height. They set the angle of the center contour dart.
            CTContour.X = 0
            CTContour.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + (BustAdj * 2)
            CBContour.X = 0
            CBContour.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + (BustAdj * 2)

            CenterContourAngle = CalcAngle(DartPoint1, CTContour, CBContour)

            LegLength = LINELENGTH(RContour, DartPoint1)

            ' P1 is RContour swung about DartPoint1 by that angle at the same distance, so both
            ' dart legs stay equal. Its Y sets the top of center front.
            LinePt(DartPoint1, RContour, LegLength, CenterContourAngle, P1)

            BRContour.X = DartPoint1.X + ContourDist / 2
            BRContour.Y = DartPoint1.Y - udtMeas.BustRadius

            BLContour.X = DartPoint1.X - ContourDist / 2
            BLContour.Y = DartPoint1.Y - udtMeas.BustRadius

            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = P1.Y
            DrawCF(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = P1.Y
            dpP1.X = 0
            dpP1.Y = P1.Y + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            ' Garment type 1 gets no hem allowance mark on center front; it gets waist markings
            ' instead.
            If giGarmentType <> 1 Then
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = FrontFinLength - HemAllowance
                DrawCF(dpP0, dpP1)
            End If

            dpP0.X = 0
            dpP0.Y = P1.Y
            AddLineBP(dpP0, P1)

            dpP0.X = RDartPt.X
            dpP0.Y = RDartPt.Y + 0.25
            ' TopNt is placed 2 along the curve through RDartPt, a point 0.25 above it, and P1.
            LocatePtArc(RDartPt, dpP0, P1, 2, TopNt)

            FilledRectangleMarking(TopNt)
            AddLineBP(P1, TopNt)

            Locate(FUDartPoint, WaistRightDart, 2, BotNt)
            Locate(FUDartPoint, WaistRightDart, 3, P0)
            P0.X = P0.X + 0.188

            FilledRectangleMarking(BotNt)

            dpP0.X = RDartPt.X
            dpP0.Y = RDartPt.Y - 0.25
            AddArcBP(TopNt, dpP0, BotNt)

            AddLineBP(BRContour, BotNt)
            AddLineBP(WaistRightDart, BRContour)

            FilledRectangleMarking(WaistRightDart)

            If giGarmentType = 1 Then
                dpP0.X = 0
                dpP0.Y = 0
                DrawMarkings(dpP0, WaistRightDart)
            End If

            gActiveCAD.SetLayer(-1, 2)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side front is built by swinging LContour and FArmDepth about DartPoint1 by
            ' SideDartAngle at their current distances, which takes the side bust dart out of the
            ' outline.
            LegLength = LINELENGTH(LContour, DartPoint1)

            LinePt(DartPoint1, LContour, LegLength, SideDartAngle, LContour)
            LegLength = LINELENGTH(FArmDepth, DartPoint1)

            LinePt(DartPoint1, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The hip-based side point replaces the FSideWaist from CalcSheathSideBustDart. The
            ' resulting FSideLength is the length the back must match.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            AddLineBP(FArmDepth, FSideWaist)
            FSideLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(WaistLeftDart, BLContour)

            FilledRectangleMarking(WaistLeftDart)

            Locate(LContour, FArmDepth, 0.25, P0)
            P0.Y = P0.Y + 0.05
            AddArcBP(FArmDepth, P0, LContour)

            dpP0.X = LDartPt.X
            dpP0.Y = LDartPt.Y + 0.25
            LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)

            ' If the notch landed below LDartPt, it is placed again with -2, the other way along
            ' the curve.
            If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)

            FilledRectangleMarking(TopNt)
            AddLineBP(LContour, TopNt)

            Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
            Locate(FUDartPoint, WaistLeftDart, 3, P0)
            P0.X = P0.X - 0.188

            Locate(BotNt, WaistLeftDart, 0.25, P0)
            LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

            FilledRectangleMarking(BotNt)

            Locate(LDartPt, BotNt, 0.25, P0)
            dpP0.X = P0.X + 0.01
            dpP0.Y = P0.Y
            AddArcBP(TopNt, dpP0, BotNt)
            AddLineBP(BotNt, BLContour)

            If giGarmentType = 1 Then
                DrawMarkings(WaistLeftDart, FSideWaist)
            End If

            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y - 2

            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FrontFinLength + 1
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 1 Then SheathFrontWaistDarts()

            ' Garment type 5 gets no skirt.
            If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            gsPieceName = "Front"
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FSideWaist.Y + 2
            DrawStyleText(dpP0, 0)

            gsPieceName = "Side Front"
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FSideWaist.Y + 2
            DrawText(dpP0, 2)

            If udtSetting.SeamAll > 0 Then AddSeams(0, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(2, colUSFront, True)
            ' The side front moves left by 1.5 times the hem flare when HemlineSweep is 2, and by
            ' 4 otherwise.
            If udtStyle.HemlineSweep = 2 Then
                XOffset = -udtSetting.HemFlare * 1.5
            Else
                XOffset = -4
            End If

            dpP0.X = XOffset
            dpP0.Y = 0
            SeparatePieces(2, dpP0)

            ' The back is reached only if nothing above throws. An exception skips it and is
            ' reported.
            StraplessSheathBack(FSideLength)

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws center back on layer 1 and side back on layer 3. It has no handler of its own, so when
    ''' called from the front, errors reach the front's Catch. FSideLength places both back armhole
    ''' points so that the back side seams match the front.
    ''' </summary>
    Friend Sub StraplessSheathBack(ByVal FSideLength As Double)

        GetSkirtFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        ' Garment type 7 uses HemWidth as hem allowance. Otherwise a floor-length style replaces
        ' both finished lengths with RaiseWaist.
        Select Case giGarmentType
            Case Is = 7
                HemAllowance = udtSetting.HemWidth
            Case Else
                If udtStyle.ULength = 3 Then ' Floor Length
                    FrontFinLength = udtSetting.RaiseWaist
                    BackFinLength = udtSetting.RaiseWaist
                End If
                HemAllowance = udtSetting.SeamAll
        End Select

        ' This width only positions dpP1 below; the Select that follows replaces BWDart with the
        ' hip-based width.
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + (3 / 8))
        dpP1.Y = 0

        Locate(dpP1, BArmDepth, FSideLength, BArmDepth)

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' Two back darts split the difference; any other count puts it all in one dart, each at
        ' least 0.25.
        Select Case udtStyle.NumBTorsoDarts
            Case Is = 2
                BWDart = ((BHip - 0.75) - BWaist) / 2
                If BWDart < 0.25 Then BWDart = 0.25
            Case Else
                BWDart = (BHip - 0.75) - BWaist
                If BWDart < 0.25 Then BWDart = 0.25

        End Select
        WaistRightDart.X = BLDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0


        ' Int1 is where the vertical through the lower dart point crosses the line from center
        ' back (one below armhole depth) to BArmDepth. The dart tops lie 3/8 either side of it
        ' along that line, giving a 3/4 opening.
        dpP0.X = BLDartPoint.X
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength
        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        FindInt(dpP0, dpP1, P0, P1, Int1)
        Locate(Int1, P0, 3 / 8, TopLDart)
        Locate(Int1, P0, -(3 / 8), TopRDart)

        ' The left leg is set to the right leg's length so that the two legs sew together evenly.
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)

        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        ' The hem allowance outline is drawn only when there is a seam allowance. It is a vertical
        ' line SeamAll outside center back plus a horizontal line at BackFinLength - HemAllowance.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -gdBodyWidth - udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = -gdBodyWidth - udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth - udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        DrawMarkings(dpP0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 3)
        gActiveCAD.SetColor(-1, colUSBack)
        ' BArmDepth is placed again, now FSideLength from the side waist, so the side back seam
        ' equals the front's.
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, FSideLength, BArmDepth)

        dpP0.X = TopRDart.X + 0.25
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, TopRDart)

        FilledCircleMarking(WaistRightDart)
        If giGarmentType = 1 Then
            DrawMarkings(WaistRightDart, BSideWaist)
        End If

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1

        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 1 Then SheathBackWaistDarts()

        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 1)

        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 3)

        If udtSetting.SeamAll > 0 Then AddSeams(1, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(3, colUSBack, True)
        ' Side back and center back get different offsets, 3 and 4 times the hem flare or 10 and
        ' 13, so the pieces stand apart.
        If udtStyle.HemlineSweep = 2 Then
            XOffset = -udtSetting.HemFlare * 3
        Else
            XOffset = -10
        End If

        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(3, dpP0)

        If udtStyle.HemlineSweep = 2 Then
            XOffset = -udtSetting.HemFlare * 4
        Else
            XOffset = -13
        End If

        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(1, dpP0)

    End Sub

    ''' <summary>
    ''' Maps the chest-to-underbust gap to a contour width. The underbust is rounded to a whole
    ''' number and its second digit is read: odd adds 5 and even adds 4. For example, UnderBust 32
    ''' gives 36, and ChestCir 39 then gives Res 3 and a result of 0.875. Results step by 0.125 from
    ''' 0.625 at 1 to 1.5 at 8; below 1 counts as 1, and above 8 stays at 1.5.
    ''' </summary>
    Friend Function GetContourDist() As Double
        Dim Res As Integer
        Dim UnderbustLastDigit As String
        Dim UnderBustCircumference As Double
        UnderbustLastDigit = Mid(CStr(CInt(udtMeas.UnderBust)), 2, 1)
        Select Case CInt(UnderbustLastDigit)
            Case 1, 3, 5, 7, 9
                UnderBustCircumference = udtMeas.UnderBust + 5 ' determine the underbust circumference
            Case Else
                UnderBustCircumference = udtMeas.UnderBust + 4 ' determine the underbust circumference
        End Select

        Res = CInt(udtMeas.ChestCir - UnderBustCircumference)

        If Res < 1 Then Res = 1

        Select Case Res
            Case 1
                Return 0.625
            Case 2
                Return 0.75
            Case 3
                Return 0.875
            Case 4
                Return 1
            Case 5
                Return 1.125
            Case 6
                Return 1.25
            Case 7
                Return 1.375
            Case 8
                Return 1.5
            Case Else
                Return 1.5
        End Select

    End Function

End Module
