' Drafts the front and back pieces of a raglan dress bodice on the active CAD drawing.
' DressRaglanFront loads measurements into the module-level fields, places the side seam and
' armhole points, draws the two-arc raglan armhole and a side seam shaped by the front dart style,
' then calls DressRaglanBack. The back repeats the chest, waist and hip lookups but reads the
' front side-seam length from gdFSideseamLength, so it must run after the front has set that
' value. Each piece draws on its own layer, 100 for the front and 104 for the back, and adds seams
' and a peplum when the settings ask for them.
Imports System.Math
Imports CADEngineCAMEONET

Module modDressRaglan


    ''' <summary>
    ''' These fields carry points and measures between the helper calls; both subs write into the
    ''' same fields, so values left by the front are still there when the back runs.
    ''' </summary>
    Private FArmDepth As Point2d
    Private SideTopLength, SideBottomLength As Double
    Private BustAdj As Double
    Private ArmscyeTop As Point2d
    Private UarmMid As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter, SideDartPt As Point2d
    Private SideTop, SideBottom As Point2d
    Private BHip As Double
    Private BChest As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private dpP0, dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FHip As Double
    Private Bsw As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As Point2d
    Private P0 As Point2d
    Private FUDartPoint, FLDartPoint As Point2d
    Private BShHt As Double
    Friend Sub DressRaglanFront()
        Try
            'SYNTAX: DressRaglanFront

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Lowers the side waist by the blousing amount; the back gives its side waist the same
            ' drop.
            FSideWaist.Y -= udtSetting.Blousing
            ' Doubles the cup adjustment, so a BustAdj of 0.25 raises the armhole depth by 0.5.
            FArmDepth.Y = FArmDepth.Y + (2 * BustAdj) ' Adjust for Bust Cup Size
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            Locate(FArmDepth, FSideWaist, 1.0, gdpFArmDepth)
            RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'GET POINT ON LOWER ARMHOLE CURVE FOR ARMLENGTH CALC.
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, gdpFArmDepth)
            ' Both points are placed by distance along the arc: for a 10-unit arc the mid-arm
            ' point is at 4 and the lower-arm point at 3.75.
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            ' The chest point starts halfway between the mid-arm and raglan neck points and is
            ' then moved 3/8 off that line to bow the upper curve; the back uses the angle with
            ' the opposite sign.
            LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Locate(gdpFMidChest, gdpFMidArm, 3.0 / 8.0, P0)
            Call LinePt(gdpFMidChest, P0, 3.0 / 8.0, -gdRAngle, gdpFMidChest)
            DrawBustPt()
            'DRAW AND DIMENSION ARM CURVES
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            ' Upper and lower arc lengths are kept in globals alongside the whole armhole length.
            gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            FilledRectangleMarking(gdpFMidArm)
            Select Case udtStyle.FDarts
                Case 1 'LEFT SIDE DART

                    ' WaistFit 3 sets the side waist straight below the bottom dart leg.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    If udtStyle.FDarts = 11 Then FSideWaist.X -= 3.0
                    AddLineBP(gdpFArmDepth, SideTop)
                    DrawDartLeg(SideDartPt, SideTop)
                    DrawDartLeg(SideDartPt, SideBottom)
                    AddLineBP(SideBottom, FSideWaist)
                    TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
                    SideTopLength = LINELENGTH(gdpFArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    ' The recorded side-seam length counts only the seam above and below the dart,
                    ' not the dart legs.
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case 2 'RIGHT SIDE DART
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    If udtStyle.FDarts = 11 Then FSideWaist.X -= 3.0
                    AddLineBP(gdpFArmDepth, SideTop)
                    AddLineBP(SideDartPt, SideTop)
                    AddLineBP(SideDartPt, SideBottom)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(gdpFArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = gdpFArmDepth.X
                    ' The length is measured before the FDarts 11 shift, so the 3.0 move does not
                    ' change it.
                    gdFSideseamLength = LINELENGTH(gdpFArmDepth, FSideWaist)
                    If udtStyle.FDarts = 11 Then FSideWaist.X -= 3.0
                    AddLineBP(gdpFArmDepth, FSideWaist)
            End Select
            ' The final side waist is copied to the global before EmpireFrontWaistline runs.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            EmpireFrontWaistline()
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtStyle.ULength = 2 Then
                BeltFront() ' PEPLUM
            End If
            ' The back needs gdFSideseamLength, which is set by the Select Case above.
            DressRaglanBack()
            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            ' The current method's name is passed to GeneralError; DressRaglanBack has no handler
            ' of its own, so its exceptions end up here when it is called from this sub.
            Dim sProcName As String = CStr(System.Reflection.MethodBase.GetCurrentMethod().Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub DressRaglanBack()

        'SYNTAX: DressRaglanBack

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        Bsw = udtMeas.BWidth / 2 + gdDesignEase
        ' Pythagoras gives the rise of the back shoulder from the slope length and half the back
        ' width: a slope of 10 and a width of 12 give 8, plus half the ease. If half the width
        ' exceeds gdBSlope, Sqrt returns NaN.
        BShHt = Sqrt((gdBSlope ^ 2) - (udtMeas.BWidth / 2) ^ 2) + gdDesignEase / 2
        UarmMid.X = -(gdBodyWidth - (Bsw - 1 / 2)) + udtSetting.BChestWidth
        UarmMid.Y = (BShHt - 2 - 1 / 2) + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = -(gdBodyWidth - (Bsw - 1 / 2)) + udtSetting.BChestWidth
        ArmscyeTop.Y = (BShHt - ((BShHt - Depth) * 3 / 5)) + udtSetting.BChestLevel - udtSetting.Armdrop
        gdpBArmDepth.X = -(gdBodyWidth - BChest)
        gdpBArmDepth.Y = Depth
        BSideWaist.Y = 0 - udtSetting.Blousing
        Locate(BSideWaist, gdpBArmDepth, BackFinLength, BSideWaist)
        ' The armhole depth is placed at the front side-seam length from the back side waist, so
        ' the two side seams match.
        Locate(BSideWaist, gdpBArmDepth, gdFSideseamLength, gdpBArmDepth)
        ' BWaistStyle 1 replaces the side waist height with the back finished length.
        If udtStyle.BWaistStyle = 1 Then
            BSideWaist.Y = BackFinLength
        End If
        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, gdpBArmDepth)
        LocatePtArc(gdpBArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        LocatePtArc(gdpBArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Locate(gdpBMidChest, gdpBMidArm, 3.0 / 8.0, P0)
        Call LinePt(gdpBMidChest, P0, 3.0 / 8.0, gdRAngle, gdpBMidChest)
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, gdpBArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, gdpBArmDepth)
        FilledCircleMarking(gdpBMidArm)
        If udtStyle.WaistFit = 3 Then BSideWaist.X = gdpBArmDepth.X
        ' Moves the waist 3.0 the opposite way to the front's shift.
        If udtStyle.FDarts = 11 Then BSideWaist.X += 3.0
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        Call AddLineBP(gdpBArmDepth, BSideWaist)
        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = gdpBArmDepth.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtStyle.ULength = 2 Then
            BeltBack()  'PEPLUM
        End If
        ' The separation offset is computed first, and its X is kept in gdBackXOffset after the
        ' pieces are separated.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub


End Module
