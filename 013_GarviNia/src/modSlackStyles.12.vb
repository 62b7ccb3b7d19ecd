' Drafts two sets of pattern pieces into the active CAD drawing: a drawers or slack front and
' back, and a bias-cut slip front and back. Each front sub calls its back sub, and the back must
' run second because it reads values the front stores in globals. For the drawers, the front's hem
' inseam point is saved in gdpFInseam. For the slip, the front side seam length is saved in
' gdFSideseamLength. DrawersBack then folds its layer into the front layer, so front and back end
' as one piece, while the slip pieces are mirrored about CF or CB and moved apart by layer.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Module modSlackStyles
    

    Friend Sub DrawersFront()

        Try
            'pattern No.152 and 110
            'Drawer/slack

            'Subrounties required: 
          
            'SlackFrontPantLength
            'SlackBackPantLength
            'DrawGrainline
            'changelayers


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'determining pant length.
            HistoricGetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem,
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)


            'short front
            'change to calculate short pant length.
            SlackFrontPantLength(Ss, Inseam)

            'Waist line
            CfWaistPt.X = 0
            ' The side seam drops straight down from the front side hip, and the inseam sits half
            ' the hem circumference beyond it. For example, side hip X 10 and PantHemCir 24 give
            ' Inseam.X 22.
            Ss.X = FSideHip.X
            FSideWaist.X = Ss.X
            Inseam.X = FSideHip.X + udtSetting.PantHemCir / 2

            AddLineBP(CfWaistPt, FSideWaist)
            ' The front waist length is stored globally; only the straight line from CF waist to
            ' side waist is measured.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'front crotch curve
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength is reused here as scratch space for the crotch arc length.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            ' Front crotch length is the straight CF segment down to mid hip plus the curved
            ' crotch arc.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Tag point
            dpP0.X = (FCrotchExt - 0.75)
            dpP0.Y = (FCrotchPt.Y - FCrotchExt)

            'crotch point at hem
            AddLineBP(FCrotchPt, Inseam)

            'Save Coordinates for Back pattern
            gdpFSsAtHem.X = Ss.X
            ' The hem side seam and inseam points go into globals; DrawersBack reads gdpFInseam to
            ' place its own inseam.
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y

            ' DrawersBack has no handler of its own, so its exceptions land in this Catch and are
            ' reported under this sub's name.
            DrawersBack()
        Catch ex As Exception
            Dim sProcName As String
            ' The procedure name is taken by reflection so GeneralError can say which sub failed.
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Dimensions are fetched again, so points changed by the front are reset. Inseam.X is then
    ''' rebuilt from the front's saved gdpFInseam, so DrawersFront must have run first.
    ''' </summary>
    Friend Sub DrawersBack()

        'back pattern
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'determining pant length.
        HistoricGetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem,
            FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'change to calculate short pant length.
        SlackBackPantLength(Ss, Inseam)

        'Waist line
        CbWaistPt.X = -gdBodyWidth
        Ss.X = BSideHip.X
        Inseam.X = gdpFInseam.X - udtSetting.PantHemCir
        Inseam.Y = gdpFInseam.Y


        'crotch curve
        BSideWaist.X = FSideHip.X
        'pull from FSideHip  " front pattern
        AddLineBP(CbWaistPt, BSideWaist)
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength


        'back crotch
        AddLineBP(Inseam, BCrotchPt)
        AddLineBP(gdpFInseam, Inseam)

        ' Layer 112 is merged into front layer 108, so the grainline, label and seams below apply
        ' to the combined piece.
        ChangeLayers(112, 108, colLFront)


        ' The grainline runs down the shared side line, from 5 above the side hip to 2 above the
        ' hem side point.
        dpP0.X = FSideHip.X
        dpP0.Y = (FSideHip.Y - 5)
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2

        LegLength = LINELENGTH(dpP0, dpP1)

        DrawGrainline(dpP0, dpP1)


        'piece Name
        dpP0.X = -4
        dpP0.Y = (CfWaistPt.Y - 7)
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)

        ' Seam allowance is added only when SeamAll is positive; with zero or less, the piece
        ' stays net.
        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, True)
        End If

    End Sub


End Module


Module modBiasCut
    
    ''' <summary>
    ''' These module fields are shared scratch state for both slip subs; each sub reassigns what it
    ''' reads before using it.
    ''' </summary>
    Private NeckPt As Point2d, ShoulderPt As Point2d, SideDartCenter As Point2d, SideBustAngle As Double, FArmDepth As Point2d
    Private BArmDepth As Point2d, BChest As Double, BSideWaist As Point2d, FUDartPoint As Point2d, FLDartPoint As Point2d, dpP0 As Point2d, dpP1 As Point2d, bReturnVal As Boolean
    Private FChest As Double, Depth As Double, FWaist As Double, FSideWaist As Point2d, LegLength As Double, Int1 As Point2d, Cb As Double
    Private P0 As Point2d, P1 As Point2d, FinLength As Double, FHip As Double, BHip As Double, SideTop As Point2d, SideBottom As Point2d
    Private SideDartPt As Point2d, BustAdj As Double, BWaist As Double, MidShlth As Point2d, iLayerNum As Integer, colLayerColor As System.Drawing.Color

    Friend Sub BiasCutSlipFront()

        '#11 Biascutslip
        'Upper Front New

        Dim P3 As Point2d

        Try
            ' The layer and colour are chosen by index. The sub switches between index 1 for
            ' markings and 7 for the pattern outline.
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            FinLength = -udtSetting.FinLength
            Depth = udtMeas.Cf / 3 * 2


            'Upper front pattern.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y


            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideBustAngle is the side dart's opening at the bust point. Each LINELENGTH/LinePt
            ' pair below keeps a point's distance from FUDartPoint and passes this angle, pivoting
            ' the point about the dart point.
            SideBustAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            dpP0.X = 0.0#
            dpP0.Y = udtMeas.Cf
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideBustAngle, P1)

            dpP0.X = 0.0#
            dpP0.Y = FUDartPoint.Y
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideBustAngle, P3)

            MidShlth = LocateMid1(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, MidShlth)
            LinePt(FUDartPoint, MidShlth, LegLength, SideBustAngle, MidShlth)


            ' The strap point is pulled 5 from the shoulder midpoint toward the bust point.
            Call Locate(MidShlth, FUDartPoint, 5, MidShlth)

            'adjust arm depth.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideBustAngle, FArmDepth)
            Call Locate(FArmDepth, FSideWaist, 2, FArmDepth)
            FindInt(FSideWaist, FUDartPoint, P3, MidShlth, Int1)

            dpP0.X = 0.0#
            dpP0.Y = FUDartPoint.Y
            ' Int1 is set 6 from P3 toward CF at bust level and becomes the upper front's inner
            ' corner.
            Call Locate(P3, dpP0, 6, Int1)

            LegLength = LINELENGTH(FUDartPoint, Int1)
            LinePt(FUDartPoint, Int1, LegLength, -SideBustAngle, P3)

            'change layer to pattern line layer.
            GetLayer(iLayerNum, colLayerColor, 7)

            ' These four lines close the upper front outline: inner corner, strap, armhole, side
            ' waist and back to the inner corner.
            AddLineBP(Int1, MidShlth)
            AddLineBP(MidShlth, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(FSideWaist, Int1)
            Call Locate(Int1, FSideWaist, 1, P0)
            CircleMarking(P0)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            Call Locate(FSideWaist, Int1, LegLength, P0)
            CircleMarking(P0)

            ' The two grainline ends are set 1 in from each end of the waist line and turned at
            ' right angles. Each is then pulled 3 toward the other so the grainline fits inside
            ' the piece.
            Call Locate(FSideWaist, Int1, 1, P0)
            LinePt(FSideWaist, P0, 1, gdRAngle, dpP0)
            Call Locate(Int1, FSideWaist, 1, P0)
            LinePt(Int1, P0, 1, -gdRAngle, dpP1)

            Call Locate(dpP0, dpP1, 3, dpP0)
            Call Locate(dpP1, dpP0, 3, dpP1)
            DrawGrainline(dpP0, dpP1)

            GetLayer(iLayerNum, colLayerColor, 1)

            dpP0.X = FSideWaist.X + 0.25
            dpP0.Y = FSideWaist.Y
            DrawNotch(dpP0, FSideWaist)

            dpP0.X = 0.0#
            dpP0.Y = FUDartPoint.Y
            LegLength = LINELENGTH(dpP0, Int1)
            dpP0.X = 0.0#
            dpP0.Y = (FUDartPoint.Y + LegLength)
            dpP1.X = 0.0#
            dpP1.Y = FinLength
            DrawCF(dpP0, dpP1)

            AddLineBP(FUDartPoint, dpP0)
            Locate(dpP0, FUDartPoint, 1, P0)
            CircleMarking(P0)
            CircleMarking(FUDartPoint)

            AddLineBP(FSideWaist, FUDartPoint)


            BSideWaist.X = -(gdBodyWidth - (BHip) + 0.75)
            BSideWaist.Y = 0.0#

            ' The front side seam length is stored so BiasCutSlipBack can make its side seam the
            ' same length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            'mirror lower unit.
            dpP0.X = 0.0#
            dpP0.Y = (FUDartPoint.Y + LegLength)
            dpP1.X = 0.0#
            dpP1.Y = FinLength
            ' Layer 100 is mirrored about the CF line to form the full front.
            MirrorPiece(100, dpP0, dpP1)

            dpP0 = New Point2d() With {
                .X = -2,
                .Y = 4
            }
            dpP1 = New Point2d() With {
                .X = -2,
                .Y = -4
            }

            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            ' The last entity in the drawing is flagged with SetDoNotCopyXData only when Last
            ' returns a handle.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)

            dpP0.X = FUDartPoint.X
            dpP0.Y = (FUDartPoint.Y - 2)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = (FUDartPoint.X - 2)
            dpP0.Y = (FUDartPoint.Y + 3)
            gsPieceName = "Upper Front"
            DrawText(dpP0, 102)


            ' Seams are added separately for the lower front (100) and upper front (102) layers.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If


            ' The back is drafted before the upper front is moved, while gdFSideseamLength still
            ' holds the front value.
            BiasCutSlipBack()

            dpP0.X = 0.0#
            dpP0.Y = 4

            SeparatePieces(102, dpP0)


        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This sub has no Try. When it is called from BiasCutSlipBack's caller, its errors are
    ''' reported by that caller's handler.
    ''' </summary>
    Friend Sub BiasCutSlipBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call CalcNeckline()
        ' The back neck and shoulder points get no bust adjustment.
        Call CalcNeckShoulderPoints(0)

        FinLength = -udtSetting.FinLength
        ' Arm depth is two thirds of the Cf measurement, so Cf 15 gives 10.
        Depth = udtMeas.Cf / 3 * 2
        Cb = udtMeas.Cb

        'Slip Pattern
        'Biascut slip back pattern

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The back side waist is offset from CB by the back hip. Body width 20 and BHip 10 give X
        ' = -(20 - 10 + 0.75) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip) + 0.75)
        BSideWaist.Y = 0.0#
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BSideWaist, BArmDepth, LegLength, gdRAngle, P1)
        ' The armhole point is moved so the back side seam has exactly the front's stored length.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        MidShlth = LocateMid1(NeckPt, ShoulderPt)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        ' The strap point is pulled 5 toward a point 3 inside CB at arm depth.
        Call Locate(MidShlth, dpP0, 5, MidShlth)

        GetLayer(iLayerNum, colLayerColor, 8)

        ' The CB top sits 8 below the Cb measurement, and the upper back outline closes from
        ' there.
        dpP0.X = -gdBodyWidth
        dpP0.Y = (Cb - 8)
        AddLineBP(dpP0, MidShlth)

        AddLineBP(MidShlth, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = (Cb - 8)
        AddLineBP(dpP0, BSideWaist)

        Call Locate(dpP0, BSideWaist, 2, P0)
        CircleMarking(P0)

        Int1.X = -gdBodyWidth
        Int1.Y = (Cb - 8)
        Call Locate(BSideWaist, Int1, 1, P0)
        ' As on the front, the grainline ends are set perpendicular 1 in from each end, then
        ' shortened by 3.
        LinePt(BSideWaist, P0, 1, -gdRAngle, dpP0)
        Call Locate(Int1, BSideWaist, 1, P0)
        LinePt(Int1, P0, 1, gdRAngle, dpP1)

        Call Locate(dpP0, dpP1, 3, dpP0)
        Call Locate(dpP1, dpP0, 3, dpP1)
        DrawGrainline(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP0.X = BSideWaist.X - 0.25
        dpP0.Y = BSideWaist.Y
        DrawNotch(dpP0, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb - 8
        DrawCB(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 8
        AddLineBP(dpP0, BSideWaist)

        Call Locate(dpP0, BSideWaist, 2, P0)
        CircleMarking(P0)

        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)


        dpP0.X = -(gdBodyWidth)
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth)
        dpP1.Y = Cb - 8
        ' Layer 104 is mirrored about the CB line to form the full back.
        MirrorPiece(104, dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = -1
        dpP1.X = -(gdBodyWidth - 4)
        dpP1.Y = -7
        DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = MidShlth.Y - 3
        gsPieceName = "Upper Back"
        DrawText(dpP0, 105)


        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        ' The upper back (105) and back (104) pieces share the X offset but are moved by different
        ' Y amounts. The X offset is kept in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 4
        SeparatePieces(105, dpP0)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
