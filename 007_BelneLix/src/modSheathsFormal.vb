' Draws sheath-dress pattern pieces (off-shoulder, criss-cross, cross-panel and one-shoulder
' fronts and backs, plus one-shoulder facings) into the active CAD drawing, one layer per piece.
' Each routine fills module-level Point2d fields from the Get* and Calc* helpers, then draws
' lines, arcs and markings from them. Apart from the off-shoulder pair, each routine draws one
' half with the body-side flag at 0, negates X coordinates, and draws the other half with it at 1.
' Front routines leave gdFSideseamLength, gdFShLth and gdFNeckLength in globals that back routines
' read, so the matching front must run first.
Option Strict Off
Option Explicit On
Imports System.Math
Module modSheathsFormal
    ''' <summary>
    ''' Receives the success flag from gActiveCAD.Last and is only tested right after that call,
    ''' before the last-added entity is passed to SetDoNotCopyXData.
    ''' </summary>
    Private bReturnVal As Boolean
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    ''' <summary>
    ''' Back side point at arm depth: X is -(gdBodyWidth - BChest) on the first half and
    ''' -(gdBodyWidth + BChest) on the mirrored half, so the two halves sit symmetric about X =
    ''' -gdBodyWidth.
    ''' </summary>
    Private BArmDepth As Point2d
    Private BNeckPt As Point2d
    ''' <summary>
    ''' Front side point at arm depth, from CalcSheathSideBustDart; its Y is then increased by twice
    ''' BustAdj, so the side dart points stay at the unadjusted level.
    ''' </summary>
    Private FArmDepth As Point2d
    ''' <summary>
    ''' ArmscyeTop and ArmscyeBottom end up equal: when upper points are pivoted around FUDartPoint,
    ''' ArmscyeTop's moved copy lands in ArmscyeBottom and is copied back.
    ''' </summary>
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    ''' <summary>
    ''' Angle at FUDartPoint between SideTop and SideBottom, from CalcAngle; used to pivot upper
    ''' points, and doubled on the mirrored half of the criss-cross front.
    ''' </summary>
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    ''' <summary>
    ''' Waist ends of the cross-panel seam, both at Y 0 and FWDart apart, centred on FUDartPoint.X.
    ''' </summary>
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d


    Private BChest As Double
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused within each routine for arc middles, label anchors, notch directions
    ''' and grainline ends; dpP0 also receives the piece offset before SeparatePieces.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d

    Private FChest As Double
    ''' <summary>
    ''' Half of udtMeas.Cb; back routines use it as the starting arm-depth Y and as a label height.
    ''' </summary>
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d

    ''' <summary>
    ''' FrontFinLength sets hem and grainline Y on the fronts. SheathOffShoulderBack passes
    ''' BackFinLength without calling GetSkirtFinLength, so it holds the value from the last call in
    ''' this module.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double

    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Side seam lengths above and below the side bust dart; their sum leaves out the dart gap.
    ''' </summary>
    Private SideBottomLength As Double
    Private SideTopLength As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private BExtension As Double

    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Draws a single off-shoulder front half on layer 100: bust dart, neckline from
    ''' OffShoulderFrontNeckline, lower armhole, upper darts, side seam, waist darts, skirt and
    ''' seams. It sets gdFSideseamLength, which SheathOffShoulderBack reads, so it must run first.
    ''' Any exception goes to GeneralError with the method name.
    ''' </summary>
    Friend Sub SheathOffShoulderFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            ' These calls fill the module fields before any point is computed; BustAdj feeds
            ' CalcNeckShoulderPoints and the arm-depth shift below.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)


            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Only FArmDepth moves, after the side dart was computed: BustAdj 0.25 raises its Y by
            ' 0.5.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' X is the shoulder point X plus 3/8, minus FChestWidth. Y is the midpoint between
            ' shoulder and arm depth, plus FChestLevel and BustAdj*2. With shoulder Y 16, arm
            ' depth Y 8 and no adjustments, Y is 12. BustAdj 0.25 adds 0.25 through the shifted
            ' FArmDepth and 0.5 through the explicit term.
            ArmscyeTop.X = gdpFShldPt.X + (3 / 8) - udtSetting.FChestWidth
            ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel + (BustAdj * 2)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25


            OffShoulderFrontNeckline(ArmscyeTop, FrontFinLength, 100, colUFront)

            DrawBustPt()

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            ' FDarts 1 or 2 split the side seam around the side bust dart into two lines, and
            ' gdFSideseamLength is their sum. Other values draw one straight side line.
            Select Case udtStyle.FDarts

                Case 1, 2
                    ' WaistFit 3 moves the waist point onto SideBottom, so the lower segment has
                    ' zero length and the skirt starts from SideBottom.
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = SideBottom.X
                        FSideWaist.Y = SideBottom.Y
                    End If

                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)

                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

                    gdFSideseamLength = SideTopLength + SideBottomLength

                Case Else
                    ' The length is taken before the WaistFit 3 collapse, so it still measures
                    ' down to the original waist point; the back arm depth is later derived from
                    ' it.
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y

                    Else
                        AddLineBP(FArmDepth, FSideWaist)
                    End If

            End Select

            ' Waist darts, skirt and seam allowances go onto the outline drawn so far.
            ' giGarmentType 5 skips both skirt and seams, and SeamAll 0 skips seams.
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' Label anchor is above the bust dart X, two units below arm depth in Y; gsPieceName
            ' is set before drawing the label.
            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a single off-shoulder back half on layer 104. The back arm depth comes from the
    ''' front's gdFSideseamLength. Afterwards the layer is moved by the back offset, and the X used
    ''' is kept in gdBackXOffset. There is no exception handler, so errors reach the caller.
    ''' </summary>
    Friend Sub SheathOffShoulderBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2

        ' With gdBodyWidth 10 and BChest 9, X is -1; Y starts at half of Cb until CalcBackArmDepth
        ' adjusts it against the front side seam length.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)


        ' Mirrors the front placement: 3/8 left of the back shoulder point plus BChestWidth, and
        ' halfway between shoulder and arm depth in Y.
        ArmscyeTop.X = gdpBShldPt.X - (3 / 8) + udtSetting.BChestWidth
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25


        OffShoulderBackNeckline(ArmscyeTop, BackFinLength, 104, colUBack)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)


        ' WaistFit 3 collapses the back side waist onto arm depth, so no side seam line is drawn
        ' and the skirt starts there.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()

        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' dpP0 receives the offset, SeparatePieces moves layer 104 by it, and its X is stored in
        ' the shared gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a two-sided criss-cross front on layer 100. The first half is a bodice whose upper
    ''' points are pivoted around FUDartPoint by SideDartAngle. The second half negates X and pivots
    ''' its side points by twice that angle. It then replaces shoulder and armhole with a neckline
    ''' arc to a lowered side point joined by a curved edge. Each half gets its own waist darts and
    ''' skirt; seams are added once at the end.
    ''' </summary>
    Friend Sub SheathCrissCrossFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0


            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            Depth = udtMeas.Cb / 2

            ' Only X is aligned here; the full WaistFit 3 collapse onto FArmDepth happens after
            ' the pivot.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = SideBottom.X
            End If


            Dim P As Point2d
            Dim dExtension As Double = 0

            GetExtensions(dExtension, BExtension)


            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength first lifts the shoulder 0.25. Locate with a negative
            ' distance then extends the line past ShoulderPt, away from NeckPt, so 0.5 lengthens
            ' the shoulder by 0.5. gdFShLth keeps the result for the back routines.
            If udtSetting.ShoulderLength > 0 Then

                ShoulderPt.Y = gdpFShldPt.Y + 0.25

            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' UarmMid is 1/8 right of and 3/4 below the shoulder. ArmscyeTop is derived from it
            ' with a 1/4 offset, not from gdpFShldPt with 3/8.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (1 / 4) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Each point is passed with its own distance from FUDartPoint and SideDartAngle, so
            ' LinePt places it at that distance around the dart point. ArmscyeTop's result goes to
            ' ArmscyeBottom; the others overwrite themselves, including NeckPt and ShoulderPt.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            ' Copying back keeps both armhole ends equal after the pivot, since DrawFrontArmhole
            ' receives both.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' Measured after the pivot but before any WaistFit 3 collapse, so it spans the moved
            ' arm depth to the original waist point.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If


            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            ' Mirror
            giFBodySide = 1

            ' From here only the fields negated below switch sides; NeckPt and ShoulderPt keep
            ' their pivoted values.
            DrawBustPt()

            ArmscyeTop.X = -ArmscyeTop.X

            FArmDepth.X = -FArmDepth.X

            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X


            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X


            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' P0 is the side seam midpoint. FArmDepth and P0 are pivoted by twice SideDartAngle
            ' (P0's copy goes to P1). FArmDepth is then placed 0.5 from P1 toward its pivoted
            ' position, leaving a short edge between them.
            LocateMid(FArmDepth, FSideWaist, P0)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)

            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)

            Locate(P1, FArmDepth, 0.5, FArmDepth)

            dpP0.X = FArmDepth.X - (1 / 4)
            dpP0.Y = FArmDepth.Y

            ' The neckline arc passes through a point 1/4 left of its end; its length is stored in
            ' gdFNeckLength.
            AddArcBP(NeckPt, dpP0, FArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, FArmDepth)

            ' The side runs FSideWaist to P0, then an arc from P0 to P1 through a point 0.1 and
            ' 0.25 off P0, then P1 to FArmDepth; filled circles mark P0 and P1.
            AddLineBP(FArmDepth, P1)
            AddLineBP(FSideWaist, P0)
            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y + 0.25

            AddArcBP(P0, dpP0, P1)
            FilledCircleMarking(P0)
            FilledCircleMarking(P1)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)

            ' Seams are added once, after both halves are on layer 100.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a cross-panel front as a centre panel on layer 100 and a side front on layer 102. The
    ''' panel seam runs from a shoulder point through FUDartPoint to the waist. The side front gets
    ''' the pivoted shoulder and armhole plus a curved edge in place of the dart corner. The
    ''' mirrored half draws the panel's other edge to the hem with hem markings. The side-front
    ''' layer is then moved by the front piece offset.
    ''' </summary>
    Friend Sub SheathCrossPanelFront()

        Try

            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            Depth = udtMeas.Cb / 2
            ' The seam's waist ends sit FWDart/2 either side of FUDartPoint.X at Y 0:
            ' FUDartPoint.X 3.5 and FWDart 1 give 4.0 and 3.0.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0


            ' Only X is aligned before FArmDepth is pivoted; the full WaistFit 3 collapse happens
            ' after the armhole is drawn.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then

                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            ArmscyeTop.X = UarmMid.X + (1 / 4) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25


            ' ShoulderRight sits half the shoulder length plus ShoulderDartPos from NeckPt: a
            ' shoulder of 5 and a position of 0.5 put it 3 along.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Points are pivoted around FUDartPoint as in the criss-cross front. NeckPt and
            ' ShoulderRight stay put, so the panel seam starts on the unmoved shoulder.
            ' ShoulderRight's moved copy becomes ShoulderLeft, the side front's shoulder end.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Centre panel edge: NeckPt to ShoulderRight to FUDartPoint to WaistRightDart. A notch
            ' points 1/4 right at the waist, and rectangles mark points 2 units from FUDartPoint
            ' along each leg.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)


            dpP1.X = WaistRightDart.X + (1 / 4)
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)


            ' Layer 102 takes the side front: shoulder from ShoulderLeft, the pivoted armhole, and
            ' an arc from P0 to P1 through P2 (1.75 toward WaistLeftDart) in place of the corner
            ' at FUDartPoint.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - (1 / 4)
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)


            ' WaistFit 1 or 2 draws the side seam, 3 collapses the waist onto FArmDepth, and any
            ' other value does neither.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FArmDepth, FSideWaist)

            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            End If

            ' Side-front grainline: 3 right of arm depth, from arm-depth Y to FrontFinLength + 3.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3


            DrawGrainline(dpP0, dpP1)


            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 3
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Back on layer 100, the centre panel's grainline runs along X = 0 from FrontFinLength
            ' to the bust dart height.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y

            DrawGrainline(dpP0, dpP1)
            ' Mirror
            giFBodySide = 1

            ' FLDartPoint is negated too, because the mirrored panel edge continues to it and on
            ' to the hem at FUDartPoint.X.
            ArmscyeTop.X = -ArmscyeTop.X


            FArmDepth.X = -FArmDepth.X


            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X


            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            FLDartPoint.X = -FLDartPoint.X

            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X
            WaistRightDart.X = -WaistRightDart.X

            ' Mirrored centre-panel edge: NeckPt to FUDartPoint to WaistRightDart to FLDartPoint,
            ' plus a line from the hem point at FUDartPoint.X to FLDartPoint.
            AddLineBP(NeckPt, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            AddLineBP(WaistRightDart, FLDartPoint)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            AddLineBP(dpP1, FLDartPoint)


            dpP1.X = WaistRightDart.X - (1 / 4)
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P1)
            FilledRectangleMarking(FLDartPoint)


            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            ' giGarmentType 3 with ULength 4 gets a plain hem line. Otherwise hem markings are
            ' drawn, and with seams on, two more: one at FrontFinLength minus HemWidth and a short
            ' one SeamAll beyond FUDartPoint.X.
            If giGarmentType = 3 And udtStyle.ULength = 4 Then
                AddLineBP(dpP0, dpP1)

            Else
                DrawMarkings(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)

                    dpP0.X = FUDartPoint.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)
                End If

            End If


            ' Seams are added per layer, before the side-front layer is moved by the front offset.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Criss-cross front without the dart pivot: the first half keeps the unpivoted shoulder and
    ''' armhole, with ArmscyeTop passed for both armhole ends. On the mirrored half the neckline arc
    ''' ends part-way up the side seam.
    ''' </summary>
    Friend Sub SheathCrissCrossNoDarts()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            Depth = udtMeas.Cb / 2

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If


            Dim P As Point2d
            Dim dExtension As Double = 0

            GetExtensions(dExtension, BExtension)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then

                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            ' Mirror
            giFBodySide = 1

            ArmscyeTop.X = -ArmscyeTop.X

            FArmDepth.X = -FArmDepth.X

            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X

            ' P is the mirrored waist point forced to Y 0. FArmDepth is relocated
            ' gdFSideseamLength/2 from P toward the negated arm depth, so a seam of 8 leaves 4 on
            ' this half.
            P.X = -FSideWaist.X
            P.Y = 0
            FUDartPoint.X = -FUDartPoint.X

            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            Locate(P, FArmDepth, gdFSideseamLength / 2, FArmDepth)

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05


            ' The neckline arc passes 0.25 left of and 0.05 above its end; its length goes to
            ' gdFNeckLength.
            AddArcBP(NeckPt, dpP0, FArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, FArmDepth)


            ' Under WaistFit 3 the skirt starts at the relocated FArmDepth; otherwise the
            ' shortened side seam is drawn and the skirt starts at P.
            If udtStyle.WaistFit = 3 Then
                P.X = FArmDepth.X
                P.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, P)

            End If
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(P, FHip)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws a one-shoulder front: the first half has shoulder, armhole and upper darts, and the
    ''' mirrored half swaps shoulder and armhole for a neckline arc to arm depth. FDarts 4 to 6
    ''' pivot the upper points through CalcUpperFrontDarts; other values leave ArmscyeBottom equal
    ''' to ArmscyeTop.
    ''' </summary>
    Friend Sub SheathOneShoulderFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            Depth = udtMeas.Cb / 2

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = SideBottom.X
            End If

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y


            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (1 / 4) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel


            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - (1 / 4)


            Select Case udtStyle.FDarts
                Case 4 To 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt()

            ' Last fetches the most recent entity, here the last one DrawBustPt added, and it is
            ' flagged only when the lookup succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            Select Case udtStyle.FDarts
                Case 1, 2


                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = SideBottom.X
                        FSideWaist.Y = SideBottom.Y
                    End If

                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)

                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength

                Case Else
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y

                    Else
                        AddLineBP(FArmDepth, FSideWaist)
                    End If


            End Select

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If
            ' Mirror
            giFBodySide = 1

            DrawBustPt()


            ArmscyeTop.X = -ArmscyeTop.X

            FArmDepth.X = -FArmDepth.X

            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X


            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X


            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X


            ' The mirrored neckline arc passes 0.25 left of and 0.05 above FArmDepth, then is
            ' flagged like the bust point.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05

            AddArcBP(NeckPt, dpP0, FArmDepth)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

            ' With FDarts 1 or 2 the upper darts are redrawn with gdpFNeckPt and the negated dart
            ' points, and the side seam is split around the dart. Unlike the first half, WaistFit
            ' 3 does not collapse the side seam here.
            Select Case udtStyle.FDarts
                Case 1, 2
                    DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
            End Select


            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the one-shoulder back on layer 104: the first half has a shortened shoulder and back
    ''' armhole, the mirrored half a neckline arc. Both halves get a side seam, waist darts and
    ''' skirt. It reads gdFSideseamLength, gdFShLth and gdpFArmDepth set by the front, and has no
    ''' exception handler.
    ''' </summary>
    Friend Sub SheathOneShoulderBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0


        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' WaistFit 3 takes the front arm-depth Y directly; other fits derive it from the front
        ' side seam length.
        If udtStyle.WaistFit = 3 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        End If

        ' The back neck point is placed gdFShLth from the back shoulder and dropped 0.25, so the
        ' back shoulder matches the front. This overwrites the shared gdpBNeckPt, and a repeat
        ' call moves it again.
        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)

        gdpBNeckPt.Y = gdpBNeckPt.Y - 0.25
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Offsets mirror the front: UarmMid 1/8 left of the shoulder, and ArmscyeTop 1/4 further
        ' left plus BChestWidth and BChestLevel.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - (1 / 4) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        'back
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If
        ' Mirror
        giBBodySide = 1


        ' With gdBodyWidth 10 and BChest 9 the two sides sit at -1 and -19, symmetric about X =
        ' -10.
        BArmDepth.X = -(gdBodyWidth + BChest)

        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y + 0.05

        AddArcBP(gdpBNeckPt, dpP0, BArmDepth)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            ' WaistFit 1 uses hip less 3/4 when there are back darts and the waist measure when
            ' there are none; WaistFit 2 always uses hip less 3/4. BHip 9 gives -(gdBodyWidth +
            ' 8.25).
            Select Case udtStyle.WaistFit
                Case 1
                    If udtStyle.NumBTorsoDarts > 0 Then
                        BSideWaist.X = -(gdBodyWidth + (BHip - (3 / 4)))
                    Else
                        BSideWaist.X = -(gdBodyWidth + BWaist)
                    End If
                Case 2
                    BSideWaist.X = -(gdBodyWidth + (BHip - (3 / 4)))
            End Select
            AddLineBP(BArmDepth, BSideWaist)

        End If
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)


        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If


        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the one-shoulder front facing on layer 129: a FacingWidth shoulder strip from NeckPt,
    ''' the mirrored neckline arc, a FacingWidth drop down the side seam, and an arc closing the
    ''' inner edge. It then draws the back facing.
    ''' </summary>
    Friend Sub SheathOneShoulderFacingFront()

        Try

            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            giFBodySide = 0

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            Depth = udtMeas.Cb / 2


            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' CalcUpperFrontDarts runs only for FDarts 4 to 6, as in the one-shoulder front, so
            ' the neckline end matches that piece.
            Select Case udtStyle.FDarts
                Case 4 To 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)

            AddLineBP(NeckPt, ShoulderRight)

            ' Mirror
            giFBodySide = 1

            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X

            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05

            AddArcBP(NeckPt, dpP0, FArmDepth)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

            ' P1 lies FacingWidth from the mirrored arm depth toward the side waist; the inner
            ' edge arcs from ShoulderRight to P1 through a point 1/4 left of P1.
            Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)


            dpP0.X = P1.X - (1 / 4)
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)


            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y

            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            ' The back facing is drawn only from here, after the front facing's seams.
            SheathOneShoulderFacingBack()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back facing on layer 139 to match the front facing, then moves the layer by the
    ''' back offset. The shortened neck point goes into BNeckPt rather than the shared gdpBNeckPt.
    ''' </summary>
    Friend Sub SheathOneShoulderFacingBack()
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        giBBodySide = 0

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' X is reset after CalcBackArmDepth, so only the Y it produces is kept.
        BArmDepth.X = -(gdBodyWidth - BChest)


        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, BNeckPt)

        BNeckPt.Y = BNeckPt.Y - 0.25
        Locate(BNeckPt, gdpBShldPt, udtSetting.FacingWidth, ShoulderPt)

        AddLineBP(BNeckPt, ShoulderPt)

        ' Mirror
        giBBodySide = 1

        BArmDepth.X = -(gdBodyWidth + BChest)
        ' The mirrored side waist always uses hip less 3/4 here, whatever WaistFit is.
        BSideWaist.X = -(gdBodyWidth + (BHip - (3 / 4)))

        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = BArmDepth.Y + 0.05

        AddArcBP(BNeckPt, dpP0, BArmDepth)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        ' BSideWaist is replaced by the point FacingWidth down the side seam, which becomes the
        ' facing's lower corner.
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BSideWaist.X + (1 / 4)
        dpP0.Y = BSideWaist.Y

        AddArcBP(ShoulderPt, dpP0, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Depth + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)

    End Sub

End Module
