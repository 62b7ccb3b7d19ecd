''' <summary>
''' Drafts full-coverage and longline bra pattern pieces into the active CAD drawing from body
''' measurements (udtMeas), settings (udtSetting) and style choices (udtStyle). Each front routine
''' builds points around the bust apex FUDartPoint, closing the side and waist darts by swinging
''' points about it. It then draws each piece on its own layer, which later calls use as the piece
''' id for scaling stretch fabric, adding seams and separating pieces. The front then calls its
''' matching back routine. The module-level points and measures are shared scratch state,
''' overwritten freely from one step to the next. gdFSideseamLength, set by the front, sizes the
''' back side seam, so each back routine must run after its front.
''' </summary>
Module modBrasSelletro
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last, so the last drawn entity is tagged only when a
    ''' handle was returned.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' X carries a stretch reduction factor and Y stays 1, so stretch scaling changes only widths.
    ''' </summary>
    Private ScalePoint As Point2d
    Private BSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d

    ''' <summary>
    ''' Length of the straight lower edge P0–P2 drawn on the center panel, reused to set the
    ''' matching edge length on the left panel.
    ''' </summary>
    Private LtWireCurveLength As Double

    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private CenterTop As Point2d
    Private CenterBottom As Point2d
    Private BArmDepth As Point2d
    Private FArmDepth As Point2d
    Private FSideWaist As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private WaistDartCenter As Point2d
    Private WaistDartPt As Point2d
    Private WaistDartAngle As Double
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private BChest As Double
    Private BWDart As Double

    ''' <summary>
    ''' General scratch points, reassigned before almost every use; scale calls later take whatever
    ''' dpP0 last held as their base point.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private DartAngle As Double
    Private LegLength As Double
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' Y of the longline back's lower edge, three units below the waist line at Y = 0.
    ''' </summary>
    Private FinLength As Double
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private SideDartPt As Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment; the longline front adds twice this to its arm-depth height.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double
    Private MidShlth As Point2d

    ''Full Coverage Bra
    Friend Sub FullCoverageBra()
        Try
            Dim LeftPopoutPt As Point2d

            ' Clears the band and elastic length globals so a previous draft's values are not
            ' reported; any of them not assigned later in this draft stays 0.
            gdNecklineElastic = 0
            gdFLTopBand = 0
            gdFRBottomBand = 0
            gdFLBottomBand = 0
            gdBRTopBand = 0
            gdBLTopBand = 0
            gdBRBottomBand = 0
            gdBLBottomBand = 0
            gdBMidBottomBand = 0

            ' Layer numbers double as piece ids: 100 top panel, 101 center panel, 102 left panel,
            ' 103 mastectomy pocket, 107 right panel, and 104 for the back.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Each helper fills its arguments by reference; BustAdj must be filled before
            ' CalcNeckShoulderPoints receives it.
            BustCupAdjustment(BustAdj)
            GetFrontBraDartPoint(FUDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ''Calc all points
            Depth = udtMeas.Cb / 2
            BWDart = BraBackDartWidth()

            ' Fills the waist-dart and side-dart edge points plus side waist and arm depth; the
            ' two dart angles below are measured from these at the apex.
            CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)

            ' WaistDartAngle is the opening of the waist dart at the apex; swinging by its
            ' negative later closes that dart.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistRightDart, WaistLeftDart)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' CenterBottom starts on the center line (X = 0), BraCfHeight − 0.25 above the apex.
            ' It is swung about the apex by the side dart angle at that same distance. Example:
            ' with the apex at Y = 8 and BraCfHeight = 2, the start point is (0, 9.75).
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight - 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, CenterBottom)
            ' CenterTop is the center-line point level with the apex, swung by the same angle.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, CenterTop)
            Locate(CenterTop, FUDartPoint, 0.5, MidShlth)

            ' The neck-to-shoulder midpoint is swung with the side dart to P0. MidShlth is then
            ' set BraHeight from the apex toward P0, so FStrapLength is the gap from the bra top
            ' to the shoulder.
            LocateMid(gdpFNeckPt, gdpFShldPt, MidShlth)
            LegLength = LINELENGTH(FUDartPoint, MidShlth)
            LinePt(FUDartPoint, MidShlth, LegLength, SideDartAngle, P0)
            Locate(FUDartPoint, P0, udtSetting.BraHeight, MidShlth)
            udtSetting.FStrapLength = LINELENGTH(P0, MidShlth)
            ' P0 becomes a direction point toward the shoulder. The strap edges are then placed
            ' half a strap width each side of MidShlth by turning ±gdRAngle, which gives a top
            ' edge one strap width across.
            Locate(MidShlth, P0, udtSetting.StrapWidth / 2, P0)
            LinePt(MidShlth, P0, udtSetting.StrapWidth / 2, -gdRAngle, ShoulderRight)
            LinePt(MidShlth, P0, udtSetting.StrapWidth / 2, gdRAngle, ShoulderLeft)

            ' Arm depth keeps its distance from the apex but is swung by the side dart angle,
            ' consistent with the other upper points.
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Locate(WaistLeftDart, FUDartPoint, udtMeas.BustRadius + 0.25, P1)
            Locate(WaistRightDart, FUDartPoint, udtMeas.BustRadius + 0.25, P0)
            ' P2 sits twice the band width up the side seam from the side waist, marking the top
            ' of the band at the side.
            Locate(FSideWaist, FArmDepth, udtSetting.BraBand * 2, P2)

            Locate(CenterBottom, ShoulderRight, 0.5, P3)
            Locate(P3, FUDartPoint, 0.5, P0)
            LinePt(P3, P0, 0.5, gdRAngle, P0)
            FindInt(P3, P0, CenterBottom, CenterTop, Int1)

            ''Addjust center startt with if Or Neck Strap Offset
            ShoulderLeft.X = ShoulderLeft.X + udtSetting.FStrapOffset
            ShoulderRight.X = ShoulderRight.X + udtSetting.FStrapOffset

            ''Draw center front
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            ' Side waist and the band point are swung back by the waist dart angle, closing the
            ' waist dart so the lower edge P1–P2 runs unbroken.
            LegLength = LINELENGTH(FUDartPoint, FSideWaist)
            LinePt(FUDartPoint, FSideWaist, LegLength, -WaistDartAngle, P0)
            LegLength = LINELENGTH(FUDartPoint, P2)
            LinePt(FUDartPoint, P2, LegLength, -WaistDartAngle, P1)

            ' Both closure cases draw the center-front edge at half of BraCfWidth. A zipper adds a
            ' 0.5-wide extension strip with its own outer edge and bottom. Example: BraCfWidth = 2
            ' puts the edge at X = 1 and the zipper strip out to X = 1.5. Any other closure style
            ' draws nothing here.
            Select Case udtStyle.BraClosure
                Case BraClosureStyles.bcsSNP
                    dpP0.X = udtSetting.BraCfWidth / 2
                    dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    dpP1.X = udtSetting.BraCfWidth / 2
                    dpP1.Y = P1.Y + 0.5
                    DrawCF(dpP0, dpP1)

                    dpP0.X = udtSetting.BraCfWidth / 2
                    dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    dpP1.X = 0
                    dpP1.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    AddLineBP(dpP0, dpP1)
                Case BraClosureStyles.bcsZipper, BraClosureStyles.bcsZipperNotch
                    dpP0.X = udtSetting.BraCfWidth / 2
                    dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    dpP1.X = udtSetting.BraCfWidth / 2
                    dpP1.Y = P1.Y + 0.5
                    DrawCF(dpP0, dpP1)

                    dpP0.X = udtSetting.BraCfWidth / 2 + 0.5
                    dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    dpP1.X = 0
                    dpP1.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = udtSetting.BraCfWidth / 2 + 0.5
                    dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                    dpP1.X = udtSetting.BraCfWidth / 2 + 0.5
                    dpP1.Y = P1.Y + 0.5
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = udtSetting.BraCfWidth / 2
                    dpP0.Y = P1.Y + 0.5
                    dpP1.X = udtSetting.BraCfWidth / 2 + 0.5
                    dpP1.Y = P1.Y + 0.5
                    AddLineBP(dpP0, dpP1)
            End Select
            ' Keeps P0 above the center panel's bottom edge. Example: P1.Y = 1 and BraBand = 0.5
            ' force any P0.Y below 1.5 up to 2.5.
            If P0.Y < P1.Y + 0.5 Then P0.Y = P1.Y + 0.5 + (udtSetting.BraBand * 2)

            ' The center line from CF height down to apex level is tagged with SetDoNotCopyXData,
            ' but only when Last returned a handle.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
            dpP1.X = 0 : dpP1.Y = FUDartPoint.Y
            AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            ' The upper edge runs as an arc from the center at apex level, through a point just
            ' left of and below it, to P0.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y
            dpP1.X = -0.1 : dpP1.Y = FUDartPoint.Y - 0.25
            AddArcBP(dpP0, dpP1, P0)
            dpP0.X = P0.X : dpP0.Y = P0.Y - 0.25
            SmallFilledRectangleMarking(P0)

            AddLineBP(P1, P2)
            AddLineBP(P0, P2)
            ' Measured as a straight chord, not along a curve; the left panel uses it to match
            ' this edge.
            LtWireCurveLength = LINELENGTH(P0, P2)
            ' The bottom band is a shallow arc from the CF edge to P1, passing 0.25 from P1 and
            ' raised 0.02. Its arc length is stored as gdFLBottomBand.
            dpP0.X = udtSetting.BraCfWidth / 2
            dpP0.Y = P1.Y + 0.5
            Locate(P1, dpP0, 0.25, P2)
            P2.Y = P2.Y + 0.02
            AddArcBP(dpP0, P2, P1)
            gdFLBottomBand = LENGTHOFARC(dpP0, P2, P1)

            ' Only the SNP closure mirrors the center panel about its CF edge at X = BraCfWidth /
            ' 2; the zipper styles stay a single half.
            If udtStyle.BraClosure = BraClosureStyles.bcsSNP Then
                dpP0.X = udtSetting.BraCfWidth / 2
                dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                dpP1.X = udtSetting.BraCfWidth / 2
                dpP1.Y = P1.Y
                MirrorPiece(101, dpP0, dpP1)
            End If

            dpP0.X = -2 : dpP0.Y = P1.Y + 3
            gsPieceName = "Center Panel"
            DrawText(dpP0, 101)

            ' Back to layer 100 for the top panel, whose outline is built from the apex-swung
            ' points computed above.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            AddLineBP(CenterBottom, CenterTop)
            AddLineBP(CenterTop, FUDartPoint)

            AddLineBP(ShoulderLeft, ShoulderRight)
            AddLineBP(CenterBottom, ShoulderRight)
            ' The neckline runs from CenterBottom to the strap edge; its straight length is stored
            ' as gdNecklineElastic.
            gdNecklineElastic = LINELENGTH(CenterBottom, ShoulderRight)

            AddLineBP(ShoulderLeft, FArmDepth)
            gdFLTopBand = LINELENGTH(ShoulderLeft, FArmDepth)
            AddLineBP(FArmDepth, P2)
            AddLineBP(FUDartPoint, P2)
            SmallRectangleMarking(FUDartPoint)
            ' The pop-out point is one unit from arm depth toward P2; the back places its circle
            ' marking at the same one-unit offset.
            Locate(FArmDepth, P2, 1, LeftPopoutPt)

            dpP0.X = FUDartPoint.X - 1 : dpP0.Y = FUDartPoint.Y + 1.5
            gsPieceName = "Top Panel"
            DrawText(dpP0, 100)

            dpP0.X = CenterTop.X - 0.5 : dpP0.Y = CenterTop.Y + 1
            dpP1.X = LeftPopoutPt.X + 1 : dpP1.Y = dpP0.Y
            DrawDOGS(dpP0, dpP1)

            ' AlignPieces gets the LeftPopoutPt–CenterTop line and a horizontal line from
            ' LeftPopoutPt at CenterTop's X as its two references for layer 100.
            dpP0.X = CenterTop.X : dpP0.Y = LeftPopoutPt.Y
            AlignPieces(100, LeftPopoutPt, CenterTop, LeftPopoutPt, dpP0)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(FUDartPoint, LeftPopoutPt)

            CircleMarking(LeftPopoutPt)
            AddLineBP(LeftPopoutPt, FArmDepth)
            ' The side seam length plus one unit is kept for FullCoverageBraBack, which sizes the
            ' back side seam to match.
            gdFSideseamLength = LINELENGTH(LeftPopoutPt, FArmDepth) + 1

            ' P1 is first set at the same distance from the apex as P0, then placed
            ' LtWireCurveLength from arm depth. This makes the left panel's edge match the center
            ' panel's P0–P2 edge.
            LegLength = LINELENGTH(FUDartPoint, P0)
            Locate(FUDartPoint, P1, LegLength, P1)

            Locate(FArmDepth, P1, LtWireCurveLength, P1)
            AddLineBP(FUDartPoint, P1)
            SmallFilledRectangleMarking(P1)
            AddLineBP(P1, FArmDepth)

            ' P0 is one unit from the apex toward P1; the right panel's arc below ends there.
            Locate(FUDartPoint, P1, 1, P0)
            SmallRectangleMarking(FUDartPoint)

            dpP0.X = FUDartPoint.X - 3 : dpP0.Y = P1.Y + 2
            gsPieceName = "Left Panel"
            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 0.5 : dpP0.Y = FUDartPoint.Y - 2
            dpP1.X = FUDartPoint.X - 1.5 : dpP1.Y = FUDartPoint.Y - 2
            DrawDOGS(dpP0, dpP1)

            ' Layer 107 is the right panel: a small piece from just left of the center line (X =
            ' −0.5) to the apex.
            gActiveCAD.SetLayer(-1, 107)
            gActiveCAD.SetColor(-1, colUCBack)
            dpP0.X = -0.5 : dpP0.Y = FUDartPoint.Y
            dpP1.X = -0.5 : dpP1.Y = FUDartPoint.Y - 0.25
            AddArcBP(dpP0, dpP1, P0)
            SmallFilledRectangleMarking(P0)
            dpP1.X = -0.5 : dpP1.Y = FUDartPoint.Y
            AddLineBP(dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, P0)
            SmallRectangleMarking(FUDartPoint)

            dpP0.X = FUDartPoint.X + 0.5 : dpP0.Y = P1.Y + 3
            gsPieceName = "Right Panel"
            DrawText(dpP0, 107)

            dpP0.X = P0.X + 1 : dpP0.Y = FUDartPoint.Y - 2
            dpP1.X = -1.5 : dpP1.Y = FUDartPoint.Y - 2
            DrawDOGS(dpP0, dpP1)
            ' The mastectomy pocket repeats the top panel outline on layer 103. Its lower edge is
            ' an arc from arm depth to CenterBottom bowed 0.05, and a notch marks the apex.
            If udtStyle.Mastectomy Then
                gActiveCAD.SetLayer(-1, 103)
                gActiveCAD.SetColor(-1, colUSSFront)
                AddLineBP(CenterBottom, CenterTop)
                AddLineBP(CenterTop, FUDartPoint)
                Locate(ShoulderLeft, FUDartPoint, 1, dpP0)
                Locate(FArmDepth, CenterBottom, 0.25, dpP0)
                dpP0.Y = dpP0.Y + 0.05
                AddArcBP(FArmDepth, dpP0, CenterBottom)
                Locate(FArmDepth, P1, 1, P0)
                AddLineBP(FArmDepth, P0)
                AddLineBP(FUDartPoint, P0)
                dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y + 0.25
                DrawNotch(FUDartPoint, dpP0)
                dpP0.X = FUDartPoint.X - 1 : dpP0.Y = FUDartPoint.Y + 0.5
                gsPieceName = "Top Pocket"
                DrawText(dpP0, 103)
                DrawDOGS(CenterTop, P0)
                dpP0.X = CenterTop.X : dpP0.Y = P0.Y
                AlignPieces(103, P0, CenterTop, P0, dpP0)
            End If

            ' Each stretch type scales its pieces' X by its reduction factor and keeps Y. Type 0
            ' covers the top panel and pocket, type 1 the side panels, and type 3 the center
            ' panel. The base point is whatever dpP0 last held, here the last DOGS or pocket
            ' point.
            If udtSetting.BraStretchType0 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction0
                ScalePoint.Y = 1
                ScaleSelectedPieces(100, dpP0, ScalePoint)
                ScaleSelectedPieces(103, dpP0, ScalePoint)
            End If
            If udtSetting.BraStretchType1 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction1
                ScalePoint.Y = 1
                ScaleSelectedPieces(102, dpP0, ScalePoint)
                ScaleSelectedPieces(107, dpP0, ScalePoint)
            End If
            If udtSetting.BraStretchType3 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction3
                ScalePoint.Y = 1
                ScaleSelectedPieces(101, dpP0, ScalePoint)
            End If

            ' Seam allowances are added per layer in that layer's colour. An empty layer, such as
            ' 103 without a mastectomy pocket, is still passed.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

            ' Straps are drawn BraHeight + 6 above the strap top. The flat style also passes 25;
            ' any other strap style draws no straps.
            Select Case udtStyle.StrapStyle
                Case StrapStyles.ssFlat
                    Straps(ShoulderLeft.Y + udtSetting.BraHeight + 6, 25)
                Case StrapStyles.ssShaped
                    ShapedStraps(ShoulderLeft.Y + udtSetting.BraHeight + 6)
            End Select
            ' Each layer is moved by its own offset so the pieces lie apart; the pocket moves only
            ' when it was drawn.
            dpP0.X = 0 : dpP0.Y = -7
            SeparatePieces(101, dpP0)
            If udtStyle.Mastectomy Then
                dpP0.X = -20 : dpP0.Y = 4
                SeparatePieces(103, dpP0)
            End If
            dpP0.X = -2 : dpP0.Y = 4
            SeparatePieces(100, dpP0)
            dpP0.X = -5 : dpP0.Y = -2
            SeparatePieces(102, dpP0)
            dpP0.X = -2 : dpP0.Y = -2
            SeparatePieces(107, dpP0)

            ''Draw backs
            FullCoverageBraBack()
        Catch ex As Exception
            ' Reflection supplies this method's name for the error report.
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sModName, ex)
        End Try
    End Sub

    ''Full Coverage Bra back
    Friend Sub FullCoverageBraBack()
        ' Draws the back band on layer 104 to the left of the front. The center back lies at X =
        ' −gdBodyWidth.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ''Calc all points
        GetBraChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        BWDart = BraBackDartWidth()

        Depth = udtMeas.Cb / 2
        ' Example: with gdBodyWidth = 10 and BChest = 8, arm depth sits at X = −2, eight units
        ' from the center back at X = −10.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        ' The side waist is raised 1.5 toward arm depth. Both side-seam ends are then pushed 0.5
        ' sideways in opposite turns.
        Locate(BSideWaist, BArmDepth, 1.5, BSideWaist)
        Locate(BArmDepth, BSideWaist, 0.5, P0)
        Locate(BSideWaist, BArmDepth, 0.5, P1)
        LinePt(BArmDepth, P0, 0.5, -gdRAngle, BArmDepth)
        LinePt(BSideWaist, P1, 0.5, gdRAngle, BSideWaist)

        ' Arm depth is reset to gdFSideseamLength from the side waist, so the back side seam
        ' equals the front's.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' The back dart centre lies half a dart width beyond BTorsoDartPosition from the center
        ' back, one unit below chest depth. Its waist edges are raised 1.5 toward it.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart / 2)
        BUDartPoint.Y = Depth - 1

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart)
        dpP0.Y = 0
        Locate(dpP0, BUDartPoint, 1.5, WaistRightDart)
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = 0
        Locate(dpP0, BUDartPoint, 1.5, WaistLeftDart)
        WaistDartAngle = CalcAngle(BUDartPoint, WaistLeftDart, WaistRightDart)
        ' The strap point is BraCbHeight up the right dart edge. BStrapLength is its distance from
        ' the mid back shoulder.
        Locate(WaistRightDart, BUDartPoint, udtSetting.BraCbHeight, ShoulderRight)
        LocateMid(gdpBShldPt, gdpBNeckPt, P0)
        udtSetting.BStrapLength = LINELENGTH(P0, ShoulderRight)

        ' Center bottom and top start 0.5 in from the center back and are swung by the dart angle.
        ' Their X is then snapped to −gdBodyWidth so the center back edge stays vertical. Example:
        ' BraCbHeight = 2 and BraBand = 0.5 put the top start at Y = 4.5.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = 1.5
        LegLength = LINELENGTH(BUDartPoint, dpP0)
        LinePt(BUDartPoint, dpP0, LegLength, WaistDartAngle, CenterBottom)
        CenterBottom.X = -gdBodyWidth

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = 1.5 + (udtSetting.BraCbHeight + (udtSetting.BraBand * 2))
        LegLength = LINELENGTH(BUDartPoint, dpP0)
        LinePt(BUDartPoint, dpP0, LegLength, WaistDartAngle, CenterTop)
        CenterTop.X = CenterBottom.X

        AddLineBP(CenterTop, CenterBottom)
        AddLineBP(BArmDepth, BSideWaist)

        ' The top edge arcs from center top to arm depth through a point 0.25 along, dropped 0.05;
        ' its arc length becomes gdBRTopBand.
        Locate(CenterTop, BArmDepth, 0.25, dpP1)
        dpP1.Y = dpP1.Y - 0.05
        AddArcBP(CenterTop, dpP1, BArmDepth)
        gdBRTopBand = LENGTHOFARC(CenterTop, dpP1, BArmDepth)

        AddLineBP(CenterBottom, BSideWaist)
        gdBRBottomBand = LINELENGTH(CenterBottom, BSideWaist)

        dpP0.X = CenterBottom.X + 1
        dpP0.Y = CenterBottom.Y + 1
        dpP1.X = BArmDepth.X - 1
        dpP1.Y = CenterBottom.Y + 1
        DrawDOGS(dpP0, dpP1)
        ' The circle marking sits one unit down the side seam, the same offset as the front
        ' pop-out point.
        Locate(BArmDepth, BSideWaist, 1, P0)
        CircleMarking(P0)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Bra Back"
        DrawText(dpP0, 104)

        ' Type 2 stretch scales only the back, using the label position as base point.
        If udtSetting.BraStretchType2 > 0 Then
            ScalePoint.X = udtSetting.BraStretchReduction2
            ScalePoint.Y = 1
            ScaleSelectedPieces(104, dpP0, ScalePoint)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -3 : dpP0.Y = -9
        SeparatePieces(104, dpP0)
    End Sub

    ''Longline Bra
    Friend Sub LonglineBra()
        ' The longline front uses the same apex-swing method, but carries the front to a point
        ' below the waist. Its waist dart takes up the hip-to-waist difference.
        Try
            Dim FMidPt, BMidPt, FDartPt, BDartPt, LowerLeftPt, LowerRightPt, CFBottom, SideSeamPt As Point2d
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetFrontBraDartPoint(FUDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Adds 0.25 ease to the front waist. Example: FHip = 10 and FWaist = 7 give FWDart =
            ' 10 − 0.75 − 7.25 = 2, so the dart ends fall one unit each side of the apex.
            FWaist = FWaist + 0.25

            ''Calc all points
            Depth = udtMeas.Cb / 2
            FWDart = FHip - 0.75 - FWaist
            ' The side bust dart comes from the sheath helper. Arm depth is then raised by twice
            ' BustAdj, and the side waist is set straight down from hip width less 0.75.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' CFBottom is two units below the apex on the center line, swung by the side dart
            ' angle.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y - 2
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, CFBottom)
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, CenterTop)
            ' The strap top is built as in the full-coverage front. FStrapLength is again measured
            ' before the strap offset is applied.
            LocateMid(gdpFShldPt, gdpFNeckPt, MidShlth)
            LegLength = LINELENGTH(FUDartPoint, MidShlth)
            LinePt(FUDartPoint, MidShlth, LegLength, SideDartAngle, P0)
            Locate(FUDartPoint, P0, udtSetting.BraHeight, MidShlth)
            udtSetting.FStrapLength = LINELENGTH(P0, MidShlth)
            Locate(MidShlth, P0, udtSetting.StrapWidth / 2, P0)
            LinePt(MidShlth, P0, udtSetting.StrapWidth / 2, -gdRAngle, ShoulderRight)
            LinePt(MidShlth, P0, udtSetting.StrapWidth / 2, gdRAngle, ShoulderLeft)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' Arm depth is pushed 0.5 sideways off the side seam, then moved one unit toward the
            ' side waist.
            Locate(FArmDepth, FSideWaist, 0.5, P0)
            LinePt(FArmDepth, P0, 0.5, gdRAngle, FArmDepth)

            Locate(FArmDepth, FSideWaist, 1, FArmDepth)

            ' WaistDartPt, HipDepth below the waist, gives the direction for the lower dart legs
            ' drawn later.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistDartPt.X = FUDartPoint.X
            WaistDartPt.Y = -udtSetting.HipDepth

            ' The lower dart ends start two units up each waist dart leg toward the apex.
            Locate(WaistRightDart, FUDartPoint, 2, LowerRightPt)
            Locate(WaistLeftDart, FUDartPoint, 2, LowerLeftPt)
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)
            ' P0 and P1 split the line from the center point (0.6 of apex height) to LowerRightPt
            ' into thirds. P1 is swung by −WaistDartAngle into FMidPt.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y * 0.6
            LegLength = LINELENGTH(dpP0, LowerRightPt)
            Locate(dpP0, LowerRightPt, LegLength * 0.33, P0)
            Locate(dpP0, LowerRightPt, LegLength * 0.67, P1)
            DartAngle = SideDartAngle
            LegLength = LINELENGTH(FUDartPoint, P1)
            LinePt(FUDartPoint, P1, LegLength, -WaistDartAngle, FMidPt)
            ' A second dart is opened by the average of the two dart angles, swung forward from
            ' FMidPt and back from BMidPt. Example: a side dart of 20° and a waist dart of 10°
            ' give 15°.
            DartAngle = (SideDartAngle / 2 + WaistDartAngle / 2)
            LegLength = LINELENGTH(FUDartPoint, FMidPt)
            LinePt(FUDartPoint, FMidPt, LegLength, DartAngle, FDartPt)

            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle, BMidPt)
            DartAngle = (SideDartAngle / 2 + WaistDartAngle / 2)
            LegLength = LINELENGTH(FUDartPoint, BMidPt)
            LinePt(FUDartPoint, BMidPt, LegLength, -DartAngle, BDartPt)

            ' CenterTop is reset to the center-line point at 0.6 of apex height, swung by the side
            ' dart angle.
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y * 0.6
            LegLength = LINELENGTH(FUDartPoint, dpP0)
            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, CenterTop)

            ''Addjust center startt with if Or Neck Strap Offset
            ShoulderLeft.X = ShoulderLeft.X + udtSetting.FStrapOffset
            ShoulderRight.X = ShoulderRight.X + udtSetting.FStrapOffset

            AddLineBP(ShoulderLeft, ShoulderRight)
            AddLineBP(CenterTop, CFBottom)
            CircleMarking(CenterTop)
            ' The grainline ends are offset four units sideways from the center-front line, one at
            ' CenterTop and one four units down it.
            Locate(CenterTop, CFBottom, 4, P2)

            Locate(P2, CenterTop, 4, P0)
            Locate(CenterTop, P2, 4, P1)
            LinePt(P2, P0, 4, -gdRAngle, P0)
            LinePt(CenterTop, P1, 4, gdRAngle, P1)
            DrawGrainline(P0, P1)

            AddLineBP(CFBottom, ShoulderRight)
            AddLineBP(ShoulderLeft, FArmDepth)
            AddLineBP(CenterTop, BMidPt)
            Dim distance As Double = LINELENGTH(CenterTop, BMidPt)
            ' For each dart, legs run from the ends to points one unit toward the apex. The fold
            ' point P3 is the ends' midpoint pushed 0.125 away from the legs' midpoint, since the
            ' distance is negative.
            Locate(BMidPt, FUDartPoint, 1, P0)
            DrawDartLeg(P0, BMidPt)
            Locate(BDartPt, FUDartPoint, 1, P1)
            DrawDartLeg(P1, BDartPt)
            LocateMid(P0, P1, P2)
            LocateMid(BMidPt, BDartPt, P3)
            Locate(P3, P2, -0.125, P3)
            AddLineBP(BDartPt, P3)
            AddLineBP(BMidPt, P3)
            DrawDartLeg(P3, P2)
            Locate(FDartPt, FUDartPoint, 1, P0)
            DrawDartLeg(P0, FDartPt)
            Locate(FMidPt, FUDartPoint, 1, P1)
            DrawDartLeg(P1, FMidPt)
            LocateMid(P0, P1, P2)
            LocateMid(FDartPt, FMidPt, P3)
            Locate(P3, P2, -0.125, P3)
            AddLineBP(FMidPt, P3)
            AddLineBP(FDartPt, P3)
            DrawDartLeg(P3, P2)

            AddLineBP(FMidPt, LowerLeftPt)
            AddLineBP(FDartPt, BDartPt)
            distance = LINELENGTH(FDartPt, BDartPt)
            ' SideSeamPt is one unit up from the side waist. The side seam length is stored here
            ' and then replaced at the later assignment, which is the value the back reads.
            Locate(FSideWaist, FArmDepth, 1, SideSeamPt)

            AddLineBP(FArmDepth, SideSeamPt)
            gdFSideseamLength = LINELENGTH(FArmDepth, SideSeamPt)
            SmallFilledRectangleMarking(LowerLeftPt)
            AddLineBP(LowerLeftPt, SideSeamPt)
            ' Layer 102 is the lower side piece. Its lower dart leg is reset to run three units
            ' from the waist toward WaistDartPt.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(WaistLeftDart, LowerLeftPt)
            AddLineBP(LowerLeftPt, SideSeamPt)

            Locate(WaistLeftDart, WaistDartPt, 3, LowerLeftPt)
            AddLineBP(WaistLeftDart, LowerLeftPt)

            AddLineBP(SideSeamPt, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The hem corner at Y = −3 sits 0.5 farther out than the side waist (FHip − 0.25
            ' against FHip − 0.75).
            dpP0.X = -(FHip - 0.25)
            dpP0.Y = -3

            AddLineBP(FSideWaist, dpP0)
            AddLineBP(dpP0, LowerLeftPt)
            SmallRectangleMarking(WaistLeftDart)

            dpP0.X = -(FHip - 3)
            dpP0.Y = SideSeamPt.Y
            dpP1.X = -(FHip - 3)
            dpP1.Y = -2.5
            DrawGrainline(dpP0, dpP1)
            ' Layer 101 is the lower center piece, from the center hem at Y = −3 up to the 0.6
            ' apex-height point and across to the right dart leg.
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            dpP0.X = 0 : dpP0.Y = -3
            dpP1.X = 0 : dpP1.Y = FUDartPoint.Y * 0.6

            AddLineBP(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y * 0.6
            CircleMarking(dpP0)
            dpP0.X = 0 : dpP0.Y = FUDartPoint.Y * 0.6
            AddLineBP(dpP0, LowerRightPt)
            AddLineBP(WaistRightDart, LowerRightPt)
            Locate(WaistRightDart, WaistDartPt, 3, LowerRightPt)
            AddLineBP(WaistRightDart, LowerRightPt)
            dpP0.X = 0 : dpP0.Y = -3
            AddLineBP(dpP0, LowerRightPt)
            SmallRectangleMarking(WaistRightDart)

            dpP0.X = -1
            dpP0.Y = SideSeamPt.Y + 2
            dpP1.X = -1
            dpP1.Y = -2.5
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = 0
            DrawCFText(dpP0)

            ' The front label uses DrawStyleText, unlike the other labels here.
            dpP0.X = -6 : dpP0.Y = Depth - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = -(FHip - 3) : dpP0.Y = 1
            gsPieceName = "Lower Side"
            DrawText(dpP0, 102)

            dpP0.X = -2 : dpP0.Y = 1
            gsPieceName = "Lower Center"
            DrawText(dpP0, 101)
            ' The two lower pieces are separated first; the scaling that follows uses dpP0 = (0,
            ' −3) as its base point.
            dpP0.X = -2 : dpP0.Y = -3
            SeparatePieces(102, dpP0)
            dpP0.X = 0 : dpP0.Y = -3
            SeparatePieces(101, dpP0)

            If udtSetting.BraStretchType0 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction0
                ScalePoint.Y = 1
                ScaleSelectedPieces(100, dpP0, ScalePoint)
            End If
            If udtSetting.BraStretchType1 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction1
                ScalePoint.Y = 1
                ScaleSelectedPieces(102, dpP0, ScalePoint)
            End If
            If udtSetting.BraStretchType3 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction3
                ScalePoint.Y = 1
                ScaleSelectedPieces(101, dpP0, ScalePoint)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            ' The longline places straps five units above the strap top, unlike the full-coverage
            ' offset.
            Select Case udtStyle.StrapStyle
                Case StrapStyles.ssFlat
                    Straps(ShoulderLeft.Y + 5, 25)
                Case StrapStyles.ssShaped
                    ShapedStraps(ShoulderLeft.Y + 5)
            End Select

            ''Draw back
            LonglineBraBack()
        Catch ex As Exception
            Dim sModName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sModName, ex)
        End Try
    End Sub

    ''Longline Bra Back
    Friend Sub LonglineBraBack()
        ' The longline back is split by a straight dart into center back (layer 104) and side back
        ' (layer 105). It runs from arm depth down to FinLength.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ''Calc all points
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' Adds 0.25 ease to the back waist. The dart width is hip less 0.75 minus this eased
        ' waist, matching how the front waist dart was sized.
        BWaist = BWaist + 0.25
        FinLength = -3
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))

        BSideWaist.Y = 0
        ' The back side seam is set to gdFSideseamLength so it matches the front.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BWDart = BHip - 0.75 - BWaist

        ' Both dart points lie on the dart centre line, the upper at arm-depth height and the
        ' lower at FinLength.
        BUDartPoint.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + BWDart / 2))
        BUDartPoint.Y = BArmDepth.Y

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = 0
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + BWDart))
        WaistRightDart.Y = 0

        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = FinLength

        ' The center back edge is drawn 0.25 in at the top and hem and 0.5 in at the waist.
        ' Example: gdBodyWidth = 10 gives X = −9.75, −9.5 and −9.75.
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = BUDartPoint.Y
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = BUDartPoint.Y
        AddLineBP(dpP0, BUDartPoint)

        ''Bdart Left
        AddLineBP(BUDartPoint, WaistLeftDart)
        SmallRectangleMarking(WaistLeftDart)
        AddLineBP(WaistLeftDart, BLDartPoint)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = FinLength
        AddLineBP(dpP0, BLDartPoint)

        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = -(gdBodyWidth - 1.5)
        dpP1.Y = -2.5
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(BArmDepth, BSideWaist)
        ' The side back hem sits 0.5 beyond the side waist (BHip − 0.25 against BHip − 0.75).
        dpP1.X = -(gdBodyWidth - (BHip - 0.25))
        dpP1.Y = FinLength
        AddLineBP(BSideWaist, dpP1)

        ''Bdart Right
        AddLineBP(BUDartPoint, WaistRightDart)
        SmallRectangleMarking(WaistRightDart)
        AddLineBP(BUDartPoint, BArmDepth)
        AddLineBP(WaistRightDart, BLDartPoint)

        dpP1.X = -(gdBodyWidth - (BHip - 0.25))
        dpP1.Y = FinLength
        AddLineBP(BLDartPoint, dpP1)

        ' This grainline lies three units toward the center back from arm depth.
        dpP0.X = -(gdBodyWidth - BChest + 3)
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = -(gdBodyWidth - BChest + 3)
        dpP1.Y = -2.5
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Only the center back is scaled for stretch, using the side-back label position as base
        ' point; layer 105 is left unscaled.
        If udtSetting.BraStretchType2 > 0 Then
            ScalePoint.X = udtSetting.BraStretchReduction2
            ScalePoint.Y = 1
            ScaleSelectedPieces(104, dpP0, ScalePoint)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Both back pieces are moved left, each by its own offset.
        dpP0.X = -8 : dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -5 : dpP0.Y = 0
        SeparatePieces(105, dpP0)
    End Sub
End Module
