''' <summary>
''' Works out bra-sized front bodice darts from bust, underbust, waist and back measurements.
''' BraBustCupAdjustment turns the cup difference into a length adjustment, GetBraChest splits the
''' chest into front and back widths, and BraBackDartWidth looks up a back dart width from a table.
''' CalcBraBodiceSideBustDart calls these, then CalcBraWaistDartAngle, and turns the waist dart into
''' a side bust dart. The module-level fields are shared scratch values: CalcBraWaistDartAngle
''' overwrites several of them, so anything the side dart needs from the earlier values must be
''' computed before that call.
''' </summary>
Module modBraDartCalculations
    Public DartEase As Double

    ''' <summary>
    ''' These fields are rewritten by GetBraChest and CalcBraWaistDartAngle during each side dart
    ''' calculation.
    ''' </summary>
    Private BChest As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    '**********************************************************************
    '   Module Name: modBraDartCalculations
    '**********************************************************************

    '   Purpose:    Calculate & draw Bra Darts.                   


    '   Functions in bra Dart Calculations
    '       BraBustCupAdjustment
    '       CalcBraWaistDartAngle
    '       GetBraChest
    '       CalcBraBodiceSideBustDart
    '       BraBackDartWidth()

    '**********************************************************************

    Private Cwd As Double
    Private Depth As Double
    Private FWaist As Double
    Private BWaist As Double
    Private DartLength As Double
    Private SideWaist As Point2d
    Private CbWaist As Double

    Private BWaistDart As Double
    Private ChestDiff As Double
    Private nBodyWidth As Double
    Private LegLength As Double
    Private P0 As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d

    ''' <summary>
    ''' This field is passed ByRef to BraBustCupAdjustment and then read twice by the side dart
    ''' code.
    ''' </summary>
    Private BustAdj As Double



    Friend Sub BraBustCupAdjustment(ByRef BustAdj As Double)
        Dim CupDiff As Integer

        ' CInt rounds half to even, so a difference of 2.5 becomes 2. Example: a bust of 38 over
        ' an underbust of 32 gives 38 - 36 = 2, which means no adjustment.
        CupDiff = CInt(udtMeas.BraBustCir - (udtMeas.UnderBust + 4))
        ' Bra Back Band Measurement + 4 Equals finished bust size.
        ' Chapter 4, The Technique of Pattern Making
        ' Bodice Blocking for Fashion Design

        Select Case CupDiff
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else
                ' Beyond the table the adjustment grows by 0.1875 per inch. A difference of 4
                ' gives 0.375 and -3 gives -0.9375.
                BustAdj = (CupDiff - 2) * 0.375 / 2
        End Select
    End Sub
    Friend Sub CalcBraWaistDartAngle(ByRef WaistLeft As Point2d, ByRef WaistRight As Point2d, ByRef WaistDartAngle As Double)
        Dim TempCir As Double

        ' The smaller of underbust and waist is used. If it reaches the bust, it is forced to 6
        ' below the bust.
        If udtMeas.UnderBust < udtMeas.WaistCir Then
            TempCir = udtMeas.UnderBust
        Else
            TempCir = udtMeas.WaistCir
        End If
        If TempCir >= udtMeas.BraBustCir Then
            TempCir = udtMeas.BraBustCir - 6
        End If

        ' Because Depth is Cb / 2, CbWaist always works out to 1. With an underbust of 32 and a
        ' bust of 36, BChest is 9, ChestDiff is 0 and FChest is 9.
        Depth = udtMeas.Cb / 2
        nBodyWidth = udtMeas.BraBustCir / 2
        BChest = (udtMeas.UnderBust + 4) / 4
        ChestDiff = udtMeas.BraBustCir / 4 - BChest
        FChest = (udtMeas.BraBustCir / 4) + ChestDiff
        BWaist = (TempCir / 4) - 0.375
        FWaist = (TempCir / 4) + 0.375
        Cwd = udtMeas.BraBustPt
        CbWaist = Depth + 1 - udtMeas.Cb / 2

        BWaistDart = BraBackDartWidth()
        SideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        SideWaist.Y = CbWaist - 0.375

        With WaistRight
            .X = -Cwd
            .Y = 0
        End With
        Dim Origin As Point2d
        ' Origin is never assigned, so it keeps Point2d's default value. The dart leg length is
        ' the distance from Origin to WaistRight.
        DartLength = LINELENGTH(Origin, WaistRight)

        ' WaistLeft is placed at the same distance from Origin as WaistRight, aimed at the point
        ' FWaist - Cwd along the waist. The angle between the two equal legs is the waist dart.
        Locate(SideWaist, WaistRight, FWaist - Cwd, P0)
        Locate(Origin, P0, DartLength, WaistLeft)

        WaistDartAngle = CalcAngle(Origin, WaistRight, WaistLeft)
    End Sub
    Friend Sub GetBraChest(ByRef FChest As Double, ByRef BChest As Double)
        ' Example: with a chest of 36 and a bust mound of 4, BChest is 14 and ChestDiff 9 - 14 is
        ' clamped to 0. FChest is then 9, which is above the 4.375 floor.
        BChest = (udtMeas.ChestCir - (udtMeas.BustMound * 2)) / 2

        Dim ChestDiff As Double = (udtMeas.ChestCir / 4) - BChest
        If (ChestDiff < 0) Then ChestDiff = 0

        FChest = (udtMeas.ChestCir / 4) + ChestDiff
        If FChest < udtMeas.BustMound + 0.375 Then
            FChest = udtMeas.BustMound + 0.375
        End If
    End Sub

    Friend Sub CalcBraBodiceSideBustDart _
                                (ByRef WaistLeft As Point2d, _
                                 ByRef WaistRight As Point2d, _
                                 ByRef SideDartAngle As Double, _
                                 ByRef FSideWaist As Point2d, _
                                 ByRef FArmDepth As Point2d)

        BraBustCupAdjustment(BustAdj)

        GetBraChest(FChest, BChest)

        Dim WaistDartAngle As Double
        Dim DartPt As Point2d
        Dim FrontWaist As Double
        ' GetWaist fills the shared BWaist, which the side waist point uses before
        ' CalcBraWaistDartAngle overwrites it.
        GetWaist(FrontWaist, BWaist)
        GetFrontDartPoint(DartPt, dpP0)

        Depth = udtMeas.Cb / 2
        nBodyWidth = BChest * 2

        CbWaist = Depth + 1 - udtMeas.Cb / 2

        Cwd = udtMeas.BraBustPt
        BWaistDart = BraBackDartWidth()
        FSideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        FSideWaist.Y = CbWaist - 0.375

        FArmDepth.X = -FChest
        FArmDepth.Y = Depth

        ' This call overwrites BChest, FChest, Depth, BWaist and DartLength, so FSideWaist and
        ' FArmDepth are set before it.
        CalcBraWaistDartAngle(WaistLeft, WaistRight, WaistDartAngle)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        LocatePtArc(WaistLeft, dpP1, FSideWaist, FrontWaist - Cwd, FSideWaist)

        dpP1.X = DartPt.X - 1
        dpP1.Y = DartPt.Y
        ' SideTop is where the side seam crosses a horizontal line through DartPt, which is why
        ' dpP1 is 1 unit to one side at the same height.
        FindInt(FArmDepth, FSideWaist, DartPt, dpP1, SideTop)

        DartLength = LINELENGTH(DartPt, SideTop)
        LinePt(DartPt, SideTop, DartLength, -(WaistDartAngle / 2), SideBottom)

        LegLength = LINELENGTH(WaistRight, DartPt)
        ' Each waist and side point is re-placed from DartPt at its own distance by half the waist
        ' dart angle, with opposite signs for the two sides, closing the waist dart into the side.
        LinePt(DartPt, WaistRight, LegLength, -(WaistDartAngle / 2), WaistRight)
        LegLength = LINELENGTH(WaistLeft, DartPt)
        LinePt(DartPt, WaistLeft, LegLength, WaistDartAngle / 2, WaistLeft)
        LegLength = LINELENGTH(FSideWaist, DartPt)
        LinePt(DartPt, FSideWaist, LegLength, WaistDartAngle / 2, FSideWaist)


        ' A bust adjustment of 0.375 raises SideTop by 0.75 and lengthens both dart legs by
        ' 0.1875. FArmDepth is raised by the same 0.75 at the end.
        SideTop.Y = SideTop.Y + BustAdj * 2

        Locate(DartPt, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPt, SideBottom, DartLength + BustAdj / 2, SideBottom)

        If udtSetting.DartOverride <> 0 Then
            Dim BackAngle As Double

            ' A nonzero override turns SideTop back by the angle that INCHtoRAD gives for twice
            ' the override at the armhole depth.
            BackAngle = INCHtoRAD(DartPt, FArmDepth, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPt, SideTop)
            LinePt(DartPt, SideTop, LegLength, -BackAngle, SideTop)
        End If
        SideDartAngle = CalcAngle(DartPt, SideTop, SideBottom)
        FArmDepth.Y = FArmDepth.Y + BustAdj * 2
    End Sub
    Friend Function BraBackDartWidth() As Double

        Dim WaistBustDif As Double

        WaistBustDif = udtMeas.BraBustCir - udtMeas.WaistCir

        ' The width starts at 0.25 and grows by 0.0625 for each further inch of bust over waist,
        ' up to 1.1875 above 15. For example, a difference of 6.5 gives 0.625.
        BraBackDartWidth = 0
        If (WaistBustDif > 0 And WaistBustDif <= 1) Then
            BraBackDartWidth = 0.25
        ElseIf (WaistBustDif > 1 And WaistBustDif <= 2) Then
            BraBackDartWidth = 0.3125
        ElseIf (WaistBustDif > 2 And WaistBustDif <= 3) Then
            BraBackDartWidth = 0.375
        ElseIf (WaistBustDif > 3 And WaistBustDif <= 4) Then
            BraBackDartWidth = 0.4375
        ElseIf (WaistBustDif > 4 And WaistBustDif <= 5) Then
            BraBackDartWidth = 0.5
        ElseIf (WaistBustDif > 5 And WaistBustDif <= 6) Then
            BraBackDartWidth = 0.5625
        ElseIf (WaistBustDif > 6 And WaistBustDif <= 7) Then
            BraBackDartWidth = 0.625
        ElseIf (WaistBustDif > 7 And WaistBustDif <= 8) Then
            BraBackDartWidth = 0.6875
        ElseIf (WaistBustDif > 8 And WaistBustDif <= 9) Then
            BraBackDartWidth = 0.75
        ElseIf (WaistBustDif > 9 And WaistBustDif <= 10) Then
            BraBackDartWidth = 0.8125
        ElseIf (WaistBustDif > 10 And WaistBustDif <= 11) Then
            BraBackDartWidth = 0.875
        ElseIf (WaistBustDif > 11 And WaistBustDif <= 12) Then
            BraBackDartWidth = 0.9375
        ElseIf (WaistBustDif > 12 And WaistBustDif <= 13) Then
            BraBackDartWidth = 1
        ElseIf (WaistBustDif > 13 And WaistBustDif <= 14) Then
            BraBackDartWidth = 1.0625
        ElseIf (WaistBustDif > 14 And WaistBustDif <= 15) Then
            BraBackDartWidth = 1.125
        ElseIf (WaistBustDif > 15) Then
            BraBackDartWidth = 1.1875
        End If
        ' A zero or negative bust-to-waist difference matches no branch, so the width falls back
        ' to 0.125.
        If BraBackDartWidth = 0 Then
            BraBackDartWidth = 0.125
        End If
    End Function


End Module
